' Logs a script error that a page's window.onerror reports (PageName, ErrorLine, ErrorMessage, Type).
' The page has no markup; compiled/SaveErrorLogFile.aspx.compiled maps it to this class.
Public Class ErrorLogFile_SaveErrorLogFile
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objGenFun As New Cylaza.Sysatro.CAS.Core.GenFunction
        objGenFun.AddToLogFile("Line : " & Request("ErrorLine") & " , Message : " & Request("ErrorMessage"), Nothing, Request("PageName"), Request("Type"))
    End Sub

End Class
