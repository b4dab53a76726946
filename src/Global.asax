<%@ Application Language="vb" Inherits="wd02.Global" %>
