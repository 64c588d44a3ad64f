<%@ WebService Class="SmsGateways.GreenLandIncomingMessages" %>
