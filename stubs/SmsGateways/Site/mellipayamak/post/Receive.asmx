<%@ WebService Class="SmsGateways.MelliPayamakReceive" %>
