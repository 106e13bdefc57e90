<%@ Page AutoEventWireup="false" Inherits="logins_saml" %>
<html><body><form id="form1" runat="server"></form></body></html>
