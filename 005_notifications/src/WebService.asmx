<%@ WebService Language="C#" Class="notifications.FaxDeliveryNotificationService" %>
