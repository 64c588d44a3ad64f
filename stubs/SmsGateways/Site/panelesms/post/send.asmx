<%@ WebService Class="SmsGateways.Kasra" %>
