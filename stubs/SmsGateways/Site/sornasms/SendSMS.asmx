<%@ WebService Class="SmsGateways.Sorena" %>
