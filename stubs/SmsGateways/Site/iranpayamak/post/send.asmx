<%@ WebService Class="SmsGateways.IranPayamak" %>
