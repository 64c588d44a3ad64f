<%@ WebService Class="SmsGateways.PayamakAria" %>
