Imports System.Net
Imports System.Text.RegularExpressions

' Opens the page that start.sh serves, as a browser does, and posts it back with the form's fields.
Public Class PageClient
    Public Html As String
    ''' <summary>
    ''' Holds the names and values of the form's fields from the last response, hidden ASP.NET state
    ''' included; PostBack sends them all back.
    ''' </summary>
    Public ReadOnly Fields As New Dictionary(Of String, String)
    Private ReadOnly Url As String

    Public Sub New(ByVal Query As String)
        Url = "http://127.0.0.1:8080/NS/PathologyRequest.aspx?" & Query
        Using client As New WebClient
            Load(client.DownloadString(Url))
        End Using
    End Sub

    Public Sub PostBack(ByVal Target As String, Optional ByVal Argument As String = "")
        ' These tell ASP.NET which control raised the post back; ("grdPatients", "Page$2") asks
        ' the grid for its second page.
        Fields("__EVENTTARGET") = Target
        Fields("__EVENTARGUMENT") = Argument
        Using client As New WebClient
            client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            ' Only the values are escaped; field names are sent as they are.
            Load(client.UploadString(Url, String.Join("&", Fields.Select(Function(f) f.Key & "=" & Uri.EscapeDataString(f.Value)))))
        End Using
    End Sub

    ' The inner HTML of the element with this id, trimmed; Nothing where the page has no such element.
    Public Function Inner(ByVal Id As String) As String
        ' Takes the text up to the next tag, plus one span that directly follows, so the header's
        ' name and "<span>Male / 40Y 3M</span>" come back together; entities stay encoded.
        Dim found As Match = Regex.Match(Html, "id=""" & Id & """[^>]*>([^<]*(<span>[^<]*</span>)?)")
        Return If(found.Success, found.Groups(1).Value.Trim(), Nothing)
    End Function

    Public Function Tag(ByVal Id As String) As String
        ' Returns the whole opening tag, or an empty string when no element has that id.
        Return Regex.Match(Html, "<[^<]*id=""" & Id & """[^>]*>").Value
    End Function

    Public Function Shows(ByVal Kind As String, ByVal Message As String) As Boolean
        ' The message must match exactly, trailing space included.
        Return Html.Contains("ShowError('" & Kind & "','" & Message & "');")
    End Function

    ' The PA_CODEs of the rows that the Find list shows.
    Public Function ListedCodes() As List(Of Integer)
        Return Regex.Matches(Html, "id=""rrslno"" type=""hidden"" data-rrslno='(\d+)'").Cast(Of Match)().Select(Function(m) CInt(m.Groups(1).Value)).ToList()
    End Function

    Private Sub Load(ByVal Response As String)
        Html = Response
        Fields.Clear()
        ' As a browser would, it does not send buttons, image inputs or disabled inputs; an input
        ' with no value sends an empty string.
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            Dim type As String = Attribute(input.Value, "type")
            If name IsNot Nothing AndAlso type <> "button" AndAlso type <> "image" AndAlso Attribute(input.Value, "disabled") Is Nothing Then
                Fields(name) = If(Attribute(input.Value, "value"), "")
            End If
        Next
        ' Only textareas whose name is their first attribute are read.
        For Each area As Match In Regex.Matches(Html, "<textarea name=""(\w+)""[^>]*>([^<]*)</textarea>")
            Fields(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
    End Sub

    Private Shared Function Attribute(ByVal Tag As String, ByVal Name As String) As String
        ' The leading whitespace keeps a name from matching the end of a longer attribute name.
        Dim found As Match = Regex.Match(Tag, "\s" & Name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function
End Class
