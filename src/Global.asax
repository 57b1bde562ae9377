<%@ Application Inherits="EditSample.MvcApplication" Language="VB" %>
