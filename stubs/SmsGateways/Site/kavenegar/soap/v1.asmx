<%@ WebService Class="SmsGateways.Kavenegar" %>
