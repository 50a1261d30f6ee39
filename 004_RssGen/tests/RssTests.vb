Imports System.IO
Imports System.Xml.Linq
Imports RssGen
Imports Xunit

Public Class RssTests

    ''' <summary>
    ''' Each call makes a fresh random folder, so the tests never share feed files.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Public Sub SaveRssWritesTheChannelAndItemsNewestFirstEscaped()
        Dim feedFile As String = Path.Combine(NewFolder(), "feed.xml")
        Dim feed As New Rss(feedFile, "Tester", "http://feed.example/", "A test feed")
        Dim first As RssItem = feed.AddItem("First", "http://feed.example/1")
        first.Author = "Ann"
        first.PubDate = "Tue, 15 Dec 2026 12:00:00 GMT"
        ' This item is added with text only, and the assertions show that text is stored as the
        ' description with no title or link.
        feed.AddItem("Fish & <chips>")

        Assert.True(feed.SaveRss())

        ' The raw text is checked before parsing, because XDocument would unescape the entities
        ' and hide whether the writer escaped them.
        Assert.Contains("<description>Fish &amp; &lt;chips&gt;</description>", File.ReadAllText(feedFile))
        Dim channel As XElement = XDocument.Load(feedFile).<rss>.<channel>.Single()
        Assert.Equal("Tester", channel.<title>.Value)
        Assert.Equal("http://feed.example/", channel.<link>.Value)
        Assert.Equal("A test feed", channel.<description>.Value)
        ' Items are written newest first, so the item added second is items(0) and the item added
        ' first is items(1).
        Dim items As XElement() = channel.<item>.ToArray()
        Assert.Equal(2, items.Length)
        Assert.Equal("Fish & <chips>", items(0).<description>.Value)
        ' An item added without a title gets no title element at all, not an empty one.
        Assert.Empty(items(0).<title>)
        Assert.Equal("First", items(1).<title>.Value)
        Assert.Equal("http://feed.example/1", items(1).<link>.Value)
        Assert.Equal("Ann", items(1).<author>.Value)
        Assert.Equal("Tue, 15 Dec 2026 12:00:00 GMT", items(1).<pubDate>.Value)
    End Sub

    <Fact>
    Public Sub SaveRssAnswersFalseWithNoItemOrNoFolder()
        Dim folder As String = NewFolder()
        Dim empty As New Rss(Path.Combine(folder, "empty.xml"), "T", "http://feed.example/", "D")
        ' With no items, SaveRss answers False and writes no file.
        Assert.False(empty.SaveRss())
        Assert.False(File.Exists(empty.FileName))

        ' The missing subfolder is not created, so saving into it fails and SaveRss answers False
        ' instead of throwing.
        Dim lost As New Rss(Path.Combine(folder, "missing", "lost.xml"), "T", "http://feed.example/", "D")
        lost.AddItem("An item")
        Assert.False(lost.SaveRss())
    End Sub

End Class
