<%@ WebService Class="SmsGateways.RahyabBulk" %>
