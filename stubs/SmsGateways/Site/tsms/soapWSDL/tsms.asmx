<%@ WebService Class="SmsGateways.Toba" %>
