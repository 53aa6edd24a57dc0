Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI

Public Class GenFunction
    Public Sub RunScript(ByVal page As Page, ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ' A fresh GUID key per call keeps several scripts in one response from replacing each
        ' other; the final True has ScriptManager add the script tags.
        ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), Script, True)
    End Sub

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

    Public Sub ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String)
        ' The return value is dropped; on failure TryParseExact sets value to Date.MinValue, e.g.
        ' "11/31/2026" read as dd/MM/yyyy has no month 31.
        Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
    End Sub

    Public Sub AddToLogFile(ByVal Message As String, ByVal ex As Exception, ByVal PageName As String, ByVal UserName As String)
        Dim LogFile As String = HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(LogFile))
        ' Each entry is a local-time stamp, page, user and message, then the exception's full
        ' text.
        File.AppendAllText(LogFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & PageName & " " & UserName & " " & Message & vbLf & ex.ToString() & vbLf)
    End Sub
End Class
