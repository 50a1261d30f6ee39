Imports WebFileUploader
Imports Xunit

Public Class MainTests

    <Fact>
    Public Sub StartsWithHttpAndFtpEnablesTheLogin()
        Using form As New Main()
            form.Show()
            Assert.True(form.TransferViaHTTP.Checked)
            ' HTTP is chosen at start and the login boxes are disabled. Checking the FTP option
            ' must enable both.
            Assert.False(form.txtUserID.Enabled)
            Assert.False(form.txtPassword.Enabled)

            form.TransferViaFTP.Checked = True
            Assert.True(form.txtUserID.Enabled)
            Assert.True(form.txtPassword.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub UploadWithoutFileOrTargetMarksTheEmptyBox()
        Using form As New Main()
            form.Show()
            ' Validation stops the upload before any connection is tried, which is why the status
            ' label stays empty even though the location is filled.
            form.txtUploadLocation.Text = "http://127.0.0.1:9/upload"
            form.btnUpload.PerformClick()
            Assert.Equal("File Name Required", form.ErrorProvider1.GetError(form.txtFileName))
            Assert.Equal(String.Empty, form.lblStatus.Text)

            ' A bare name is enough because only emptiness is checked here. That leaves the empty
            ' location as the box that gets marked.
            form.txtFileName.Text = "report.txt"
            form.txtUploadLocation.Text = String.Empty
            form.btnUpload.PerformClick()
            Assert.Equal("Upload Location Required", form.ErrorProvider2.GetError(form.txtUploadLocation))
            Assert.Equal(String.Empty, form.lblStatus.Text)
        End Using
    End Sub

End Class
