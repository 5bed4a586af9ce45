<%-- Stand-in for the fax web service FaxWS (see FaxWS.cs). --%>
<%@ WebService Language="C#" Class="FaxWSStub.FaxWS" %>
