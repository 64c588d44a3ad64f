<%@ WebService Class="SmsGateways.MelliPayamakSend" %>
