<%@ WebService Class="SmsGateways.TellSms" %>
