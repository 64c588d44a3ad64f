<%@ WebService Class="SmsGateways.Sms0098" %>
