<%@ WebService Class="SmsGateways.AfeBox" %>
