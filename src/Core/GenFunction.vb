Imports System.Configuration
Imports System.IO
Imports System.Web.UI

Public Class GenFunction
    ''' <summary>Runs the script in the browser after this request, full or partial; onReady waits for the document first.</summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal onReady As Boolean)
        If onReady Then script = "$(function () { " & script & " });"
        ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString("N"), script, True)
    End Sub

    ''' <summary>Appends a time-stamped line to the log file named by the setting LogFile (~/ is the application's folder).</summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal source As String, ByVal user As String, ByVal ex As Exception)
        Dim path As String = ConfigurationManager.AppSettings("LogFile")
        If path.StartsWith("~/") Then path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, path.Substring(2))
        Dim line As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message
        If source <> "" Then line &= " " & source
        If user <> "" Then line &= " " & user
        If ex IsNot Nothing Then line &= " " & ex.ToString()
        File.AppendAllText(path, line & Environment.NewLine)
    End Sub
End Class
