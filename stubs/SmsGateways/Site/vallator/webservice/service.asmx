<%@ WebService Class="SmsGateways.MehrAfzar" %>
