<%@ WebService Class="SmsGateways.Ahra" %>
