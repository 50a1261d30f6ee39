Imports RssGen

Partial Public Class frmTest

    Private moRSS As Rss

    Private Const mksItemCountCaption As String = "Number of items in the current feed: "

    Public Sub New()
        MyBase.New()

        '¡El código siguiente es exigido por el Diseñador de Windows Forms!

        InitializeComponent()

        '¡Es necesario agregar el código de constructor después de InitializeComponent!
    End Sub

    <STAThread()> Public Shared Sub Main()
        Application.Run(New frmTest)
    End Sub

    Private Sub btnClearItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearItem.Click

        txtItemTitle.Text = String.Empty
        txtItemDescr.Text = String.Empty
        txtItemLink.Text = String.Empty
        txtItemAuthor.Text = String.Empty
        txtItemPubDate.Text = String.Empty
        txtItemGuid.Text = String.Empty

    End Sub

    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click

        ' Trim only checks for blanks; the untrimmed text is what gets stored.
        If txtFileName.Text.Trim.Length > 0 And txtChannelTitle.Text.Trim.Length > 0 And txtChannelLink.Text.Trim.Length > 0 And txtChannelDesc.Text.Trim.Length > 0 Then

            ' The feed is built only on the first Add Item, so later edits to the file name or
            ' channel fields are ignored until Clear Feed.
            If moRSS Is Nothing Then

                'We have to create the file name and channel in a new object

                moRSS = New Rss(txtFileName.Text, txtChannelTitle.Text, txtChannelLink.Text, txtChannelDesc.Text)

            End If

            Dim oItem As RssItem

            If txtItemTitle.Text.Trim.Length > 0 And txtItemLink.Text.Trim.Length > 0 Then

                'If we have atleast the title and link fields for an item, then create everything at once
                oItem = moRSS.AddItem(txtItemTitle.Text, txtItemLink.Text)

                'Set the description
                oItem.Description = txtItemDescr.Text

            ElseIf txtItemDescr.Text.Trim.Length > 0 Then

                'If we only have a Description field, then add it. Next set the title and link fields.
                oItem = moRSS.AddItem(txtItemDescr.Text)

                'Update the Title and Link fields now
                oItem.Title = txtItemTitle.Text
                oItem.Link = txtItemLink.Text

            Else

                'You have to supply enough to create a RSS item
                MsgBox("You must supply a Description or a Title and Link to add an item")

                ' Leaving here skips the count update, but a feed created above stays in place
                ' with no items.
                Exit Sub

            End If

            'Add the rest of the item's properties
            oItem.Author = txtItemAuthor.Text
            oItem.PubDate = txtItemPubDate.Text
            oItem.Guid = txtItemGuid.Text

            'Update the current item count
            lblStatus.Text = mksItemCountCaption & moRSS.ItemCount.ToString

        Else

            'You must have a filename and channel data to create an RSS feed
            MsgBox("You must supply a Filename and all Channel fields to create an RSS feed")

        End If


    End Sub

    Private Sub btnClearFeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFeed.Click

        ' This drops every added item along with the channel details; the next Add Item starts a
        ' new feed from the current fields.
        moRSS = Nothing
        lblStatus.Text = mksItemCountCaption & "0"

    End Sub

    Private Sub btnPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPublish.Click

        'Save the rss feed

        Dim bResults As Boolean
        Dim sFileName As String = txtFileName.Text

        ' With no feed yet, bResults keeps its default False and the message reports failure
        ' without writing any file. A feed is saved under the file name it was built with.
        If Not moRSS Is Nothing Then bResults = moRSS.SaveRss() : sFileName = moRSS.FileName

        MsgBox("File: " & sFileName & " creation status: " & bResults.ToString)

    End Sub
End Class
