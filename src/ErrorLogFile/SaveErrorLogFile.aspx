<%@ Page Language="VB" AutoEventWireup="false" CodeFile="SaveErrorLogFile.aspx.vb" Inherits="ErrorLogFile_SaveErrorLogFile" %>
