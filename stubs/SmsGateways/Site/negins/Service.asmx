<%@ WebService Class="SmsGateways.Negin" %>
