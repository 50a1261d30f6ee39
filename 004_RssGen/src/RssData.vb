' Produces the indented XML fragments that make up the feed. The two-argument WriteElement emits a
' bare tag on a new line, and RssItem also uses it with a leading slash to close an item. The
' three-argument form wraps an escaped value in opening and closing tags. RssItem holds one entry
' in public fields and renders the non-blank ones in a fixed order through these helpers.
Imports System.Text

Friend Module RssXml
    Public Function WriteElement(ByVal Element As String, ByVal Indent As Integer) As String
        Dim iCapacity As Integer = Element.Trim.Length + 20
        Dim sb As New StringBuilder(iCapacity)
        ' PadRight counts the two newline characters, so Indent + 2 leaves exactly Indent tabs:
        ' Indent 2 gives CR, LF and two tabs.
        sb.Append(vbCrLf.PadRight(Indent + 2, Microsoft.VisualBasic.ControlChars.Tab))
        sb.Append("<").Append(Element).Append(">")
        Return sb.ToString()
    End Function

    Public Function WriteElement(ByVal Element As String, _
                                    ByVal ElementValue As String, _
                                    ByVal Indent As Integer) As String
        Dim iCapacity As Integer = Element.Trim.Length + _
                                    ElementValue.Trim.Length + 20
        Dim sb As New StringBuilder(iCapacity)
        sb.Append(vbCrLf.PadRight(Indent + 2, Microsoft.VisualBasic.ControlChars.Tab))
        sb.Append("<").Append(Element).Append(">")
        ' Only the value is escaped; the element name is written as given.
        sb.Append(CleanXmlString(ElementValue))
        sb.Append("</").Append(Element).Append(">")
        Return sb.ToString()
    End Function

    ' Clean those XML characters
    Public Function CleanXmlString(ByVal XmlString As String) As String

        ' Ampersands are replaced first, or the ampersand in each &lt; and &gt; would be
        ' escaped again.
        XmlString = Replace(XmlString, "&", "&amp;")
        XmlString = Replace(XmlString, "<", "&lt;")
        XmlString = Replace(XmlString, ">", "&gt;")

        Return XmlString

    End Function

End Module

Public Class RssItem
    ''' <summary>
    ''' Fields start empty rather than Nothing, so the Trim calls in WriteXML work on fields that
    ''' were never set.
    ''' </summary>
    Public Title As String = String.Empty
    Public Description As String = String.Empty
    Public Link As String = String.Empty
    Public Author As String = String.Empty
    Public PubDate As String = String.Empty
    Public Guid As String = String.Empty

    Public Sub New(ByVal TitleInit As String, _
                     ByVal LinkInit As String)
        ' The constructors fill either the title and link or only the description; the other
        ' fields stay empty until assigned.
        Title = TitleInit.Trim
        Link = LinkInit.Trim
    End Sub

    Public Sub New(ByVal DescriptionInit As String)
        Description = DescriptionInit.Trim
    End Sub

    Public Function WriteXML(ByVal Indent As Integer) As String
        Dim sb As New StringBuilder(1024)

        sb.Append(RssXml.WriteElement("item", Indent))
        ' A child element is written only when its value is non-blank after trimming, and the
        ' trimmed value is what appears.
        If Title.Trim.Length > 0 Then
            sb.Append(RssXml.WriteElement("title", Title.Trim, _
                                                Indent + 1))
        End If
        If Description.Trim.Length > 0 Then
            sb.Append(RssXml.WriteElement("description", Description.Trim, _
                                                Indent + 1))
        End If
        If Link.Trim.Length > 0 Then
            sb.Append(RssXml.WriteElement("link", Link.Trim, Indent + 1))
        End If
        If Author.Trim.Length > 0 Then
            sb.Append(RssXml.WriteElement("author", Author.Trim, _
                                                Indent + 1))
        End If
        If PubDate.Trim.Length > 0 Then
            sb.Append(RssXml.WriteElement("pubDate", PubDate.Trim, _
                                                Indent + 1))
        End If
        If Guid.Trim.Length > 0 Then
            sb.Append(RssXml.WriteElement("guid", Guid.Trim, _
                                                Indent + 1))
        End If
        ' Passing /item yields the closing tag </item> at the same indent as the opening tag.
        sb.Append(RssXml.WriteElement("/item", Indent))

        Return sb.ToString()
    End Function

End Class
