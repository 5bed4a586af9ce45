<%@ Page Language="C#" Inherits="notifications.HttpPost" %>
