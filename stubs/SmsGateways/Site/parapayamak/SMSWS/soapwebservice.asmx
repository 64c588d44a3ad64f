<%@ WebService Class="SmsGateways.ParaPayamak" %>
