' Builds an RSS 2.0 feed in memory and writes it to a file. The constructor fixes the channel
' title, link and description and prebuilds the header, channel-opening and footer strings.
' AddItem stores RssItem objects under sequential integer keys. SaveRss then joins the header, the
' channel, the items from OutputItems with the newest first, and the footer, and writes them
' through WriteFile.
Imports System
Imports System.Collections
Imports System.Diagnostics
Imports System.IO
Imports System.String
Imports System.Text

Public Class Rss
    ''' <summary>
    ''' Keys run 1 through Count with no gaps, because each add uses Count + 1 and nothing is
    ''' removed; OutputItems relies on this to fetch items by number.
    ''' </summary>
    Private mhtRSSItems As Hashtable = New Hashtable
    Private msRSSHeader As String = String.Empty
    Private msRSSChannel As String = String.Empty
    Private msRSSFooter As String = String.Empty

    Private m_sFileName As String = String.Empty
    Private m_sTitle As String = String.Empty
    Private m_sLink As String = String.Empty
    Private m_sDescription As String = String.Empty

    Private Const mksXmlHeader As String = "<?xml version=""1.0"" ?>"
    Private Const mksRssHeader As String = "<rss version=""2.0"">"
    Private Const mksChannelClose As String = "</channel>"
    Private Const mksRssClose As String = "</rss>"

    Public Sub New(ByVal RssFileName As String, _
                        ByVal FeedTitle As String, _
                        ByVal FeedLink As String, _
                        ByVal FeedDescription As String)


        ' A Nothing argument throws on Trim; the values are fixed for the object's life because
        ' the channel string below is built only once.
        m_sFileName = RssFileName.Trim
        m_sTitle = FeedTitle.Trim
        m_sLink = FeedLink.Trim
        m_sDescription = FeedDescription.Trim

        msRSSHeader = mksXmlHeader & vbCrLf & mksRssHeader
        msRSSChannel = MakeChannel()
        ' One tab matches the indent 1 at which MakeChannel opened the channel element.
        msRSSFooter = vbCrLf & vbTab & mksChannelClose & vbCrLf & mksRssClose

    End Sub

    Public ReadOnly Property Description() As String
        Get
            Return m_sDescription
        End Get
    End Property

    Public ReadOnly Property FileName() As String
        Get
            Return m_sFileName
        End Get
    End Property

    Public ReadOnly Property ItemCount() As Integer
        Get
            Return mhtRSSItems.Count
        End Get
    End Property

    Public ReadOnly Property Link() As String
        Get
            Return m_sLink
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return m_sTitle
        End Get
    End Property

    Public Overloads Function AddItem(ByVal Title As String, _
                                        ByVal Link As String _
                                        ) As RssItem
        Dim rssi As New RssItem(Title, Link)
        ' The first item gets key 1, the second key 2; the returned reference lets the caller set
        ' Author, PubDate or Guid before saving.
        mhtRSSItems.Add(mhtRSSItems.Count + 1, rssi)
        Return rssi
    End Function

    Public Overloads Function AddItem(ByVal Description As String _
                                       ) As RssItem
        Dim rssi As New RssItem(Description)
        mhtRSSItems.Add(mhtRSSItems.Count + 1, rssi)
        Return rssi
    End Function

    Public Function SaveRss() As Boolean
        ' Returns False without writing when the file name is empty or no item was added.
        If m_sFileName.Length > 0 And ItemCount > 0 Then
            ' The folder is never created. A bare file name gives an empty folder name, which
            ' stands for the current folder.
            Dim sFolder As String = IO.Path.GetDirectoryName(m_sFileName)
            If sFolder = "" OrElse IO.Directory.Exists(sFolder) Then
                ' Items are rendered at save time, so changes made to returned items after AddItem
                ' are included.
                If WriteFile(msRSSHeader & msRSSChannel & _
                                 OutputItems() & msRSSFooter) Then
                    Debug.WriteLine("Filename: " & m_sFileName)
                    Debug.Write(msRSSHeader)
                    Debug.Write(msRSSChannel)
                    Debug.Write(OutputItems())
                    Debug.WriteLine(msRSSFooter)
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    ' Make the RSS Channel information xml string
    Private Function MakeChannel() As String

        Dim sb As New StringBuilder(1024)

        ' Only the opening tag is written here; its close is in the footer, after the items.
        sb.Append(RssXml.WriteElement("channel", 1))
        sb.Append(RssXml.WriteElement("title", Me.Title, 2))
        sb.Append(RssXml.WriteElement("link", Me.Link, 2))
        sb.Append(RssXml.WriteElement("description", _
                                           Me.Description, 2))
        Return sb.ToString()

    End Function

    ' Make the RSS Items xml string
    Private Function OutputItems() As String
        Dim i As Integer
        Dim rssi As RssItem
        Dim iItemCount As Integer = mhtRSSItems.Count
        Dim sb As New StringBuilder(1024)

        If iItemCount > 0 Then
            ' output in reverse order
            ' so the newest item is top of list
            For i = iItemCount To 1 Step -1
                rssi = mhtRSSItems.Item(i)
                sb.Append(rssi.WriteXML(2))
            Next
        End If

        Return sb.ToString()

    End Function

    ' Write the Rss Xml to the file
    Private Function WriteFile(ByVal Contents As String) As Boolean
        Try
            ' A StreamWriter given only a path overwrites any existing file; any exception makes
            ' the method return False instead of propagating.
            Dim sw As New StreamWriter(m_sFileName)
            sw.Write(Contents)
            sw.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
