<%@ WebService Class="SmsGateways.Sms1000" %>
