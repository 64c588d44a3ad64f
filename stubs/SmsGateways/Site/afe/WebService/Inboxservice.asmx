<%@ WebService Class="SmsGateways.AfeInbox" %>
