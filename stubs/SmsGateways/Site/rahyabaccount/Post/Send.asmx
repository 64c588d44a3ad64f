<%@ WebService Class="SmsGateways.RahyabAccount" %>
