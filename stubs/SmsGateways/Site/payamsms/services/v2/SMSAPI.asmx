<%@ WebService Class="SmsGateways.PayamSms" %>
