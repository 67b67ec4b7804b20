<%@ Page Theme="Front" %>
<html><head runat="server"><title>Front</title></head><body><asp:Label runat="server" Text="Front" /></body></html>
