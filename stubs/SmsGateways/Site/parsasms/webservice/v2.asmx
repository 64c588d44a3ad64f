<%@ WebService Class="SmsGateways.Parsa" %>
