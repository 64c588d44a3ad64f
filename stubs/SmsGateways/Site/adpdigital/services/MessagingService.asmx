<%@ WebService Class="SmsGateways.Adp" %>
