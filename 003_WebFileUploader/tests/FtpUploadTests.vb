Imports System.Drawing
Imports System.IO
Imports WebFileUploader
Imports Xunit

Public Class FtpUploadTests

    ''' <summary>
    ''' Starts Debian's pyftpdlib on port 21, the port Main.vb names, with one user who may write
    ''' to the folder it serves when it is writable, fills the window for FTP with the full
    ''' path that the file picker gives and presses Upload.
    ''' </summary>
    Private Shared Function UploadViaFtp(ByVal served As String, ByVal password As String, ByVal bytes As Byte(), Optional ByVal writable As Boolean = True) As Main
        ' The file sits in a new folder of its own, so the test can look for the same name,
        ' report.bin, in the served folder afterwards.
        Dim sent As String = Path.Combine(NewFolder(), "report.bin")
        File.WriteAllBytes(sent, bytes)
        ' The -w flag is added only when writable is set, which the refused-upload test relies on.
        ' Start returns only once port 21 accepts a connection, so the click below does not race
        ' the server's startup.
        Dim server As Process = Start("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21" & If(writable, " -w", "") & " -d """ & served & """ -u uploader -P secret", 21)
        Try
            Dim form As New Main()
            form.Show()
            form.TransferViaFTP.Checked = True
            form.txtFileName.Text = sent
            form.txtUploadLocation.Text = "127.0.0.1"
            form.txtUserID.Text = "uploader"
            form.txtPassword.Text = password
            form.btnUpload.PerformClick()
            ' The Finally runs before the caller gets the form, so the server is already stopped
            ' and the caller only reads the form's labels and disposes it.
            Return form
        Finally
            server.Kill()
            server.WaitForExit()
        End Try
    End Function

    <Fact>
    Public Sub UploadViaFtpStoresTheFileOnTheServer()
        Dim served As String = NewFolder()
        ' The bytes mix zero, 255 and CR LF, so any text-mode or line-ending change during
        ' transfer makes the byte comparison fail.
        Dim bytes As Byte() = {80, 75, 3, 4, 0, 255, 13, 10}
        Using form As Main = UploadViaFtp(served, "secret", bytes)
            Assert.Equal(String.Empty, form.lblStatus.Text)
        End Using
        ' The file is read after the form is disposed and the server is gone, so only what was
        ' written to disk is compared.
        Assert.Equal(bytes, File.ReadAllBytes(Path.Combine(served, "report.bin")))
    End Sub

    <Fact>
    Public Sub UploadViaFtpWithAWrongPasswordShowsTheErrorInRed()
        Dim served As String = NewFolder()
        Using form As Main = UploadViaFtp(served, "wrong", {1, 2, 3})
            Assert.Contains("Could Not Connect to the FTP Server: 127.0.0.1", form.lblStatus.Text)
            Assert.Equal(Color.Red, form.lblStatus.ForeColor)
        End Using
        Assert.False(File.Exists(Path.Combine(served, "report.bin")))
    End Sub

    <Fact>
    Public Sub UploadViaFtpRefusedByTheServerShowsTheErrorInRed()
        Dim served As String = NewFolder()
        ' The login succeeds but the server grants no write right, so the failure comes at the
        ' store step and gives a different message from the wrong-password case.
        Using form As Main = UploadViaFtp(served, "secret", {1, 2, 3}, writable:=False)
            Assert.Contains("ERROR UPLOADING FILE VIA FTP", form.lblStatus.Text)
            Assert.Equal(Color.Red, form.lblStatus.ForeColor)
        End Using
        Assert.False(File.Exists(Path.Combine(served, "report.bin")))
    End Sub

End Class
