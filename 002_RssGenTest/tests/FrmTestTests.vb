Imports RssGenTest
Imports Xunit

''' <summary>
''' Each test builds its own form and presses its buttons the way a user would, then reads the
''' status label or the text boxes to check the outcome.
''' </summary>
Public Class FrmTestTests

    ''' <summary>
    ''' This is the prefix of the status label text. Each test appends the expected count, so the
    ''' label must read exactly this prefix followed by the number.
    ''' </summary>
    Private Const Count As String = "Number of items in the current feed: "

    <Fact>
    Public Sub AddItemTwiceCountsTwoItems()
        Using form As New frmTest()
            form.Show()
            ' The count is read only after both clicks, so the test checks that items accumulate
            ' rather than replace one another.
            form.btnAddItem.PerformClick()
            form.btnAddItem.PerformClick()
            Assert.Equal(Count & "2", form.lblStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClearItemEmptiesTheSixItemBoxes()
        Using form As New frmTest()
            form.Show()
            form.txtItemPubDate.Text = "Tue, 15 Dec 2026 12:00:00 GMT"
            form.txtItemGuid.Text = "item-1"
            ' Only the publication date and guid hold text beforehand, so the loop checks that
            ' clearing reaches those two as well as the other four boxes.
            form.btnClearItem.PerformClick()
            For Each box As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() { _
                    form.txtItemTitle, form.txtItemDescr, form.txtItemLink, _
                    form.txtItemAuthor, form.txtItemPubDate, form.txtItemGuid}
                Assert.Equal(String.Empty, box.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ClearFeedDropsTheItems()
        Using form As New frmTest()
            form.Show()
            form.btnAddItem.PerformClick()
            form.btnClearFeed.PerformClick()
            Assert.Equal(Count & "0", form.lblStatus.Text)
            ' Adding after the clear must give 1, not 2, which shows that the earlier item was
            ' dropped and counting restarted from zero.
            form.btnAddItem.PerformClick()
            Assert.Equal(Count & "1", form.lblStatus.Text)
        End Using
    End Sub

End Class
