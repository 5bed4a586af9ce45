<%@ Application Language="C#" Inherits="notifications.Global" %>
