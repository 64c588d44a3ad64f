<%@ WebService Class="SmsGateways.GreenLandSend" %>
