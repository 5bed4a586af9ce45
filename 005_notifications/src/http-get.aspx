<%@ Page Language="C#" Inherits="notifications.HttpGet" %>
