<%@ Application Inherits="Sample1.Global" %>
