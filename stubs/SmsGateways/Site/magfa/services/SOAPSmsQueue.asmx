<%@ WebService Class="SmsGateways.Magfa" %>
