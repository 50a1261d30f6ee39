Imports System.Drawing
Imports System.IO
Imports WebFileUploader
Imports Xunit

Public Class FtpUploadTests

    ''' <summary>
    ''' Starts Debian's pyftpdlib on port 21, the port Main.vb names, with one user who may write
    ''' to the folder it serves, fills the window for FTP and presses Upload. The File box holds a
    ''' name relative to the current folder, which is also the name the server stores.
    ''' </summary>
    Private Shared Function UploadViaFtp(ByVal served As String, ByVal password As String, ByVal bytes As Byte()) As Main
        Dim sentFrom As String = NewFolder()
        File.WriteAllBytes(Path.Combine(sentFrom, "report.bin"), bytes)
        Dim server As Process = Start("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21 -w -d """ & served & """ -u uploader -P secret", 21)
        Dim current As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = sentFrom
            Dim form As New Main()
            form.Show()
            form.TransferViaFTP.Checked = True
            form.txtFileName.Text = "report.bin"
            form.txtUploadLocation.Text = "127.0.0.1"
            form.txtUserID.Text = "uploader"
            form.txtPassword.Text = password
            form.btnUpload.PerformClick()
            Return form
        Finally
            Environment.CurrentDirectory = current
            server.Kill()
            server.WaitForExit()
        End Try
    End Function

    <Fact>
    Public Sub UploadViaFtpStoresTheFileOnTheServer()
        Dim served As String = NewFolder()
        Dim bytes As Byte() = {80, 75, 3, 4, 0, 255, 13, 10}
        Using form As Main = UploadViaFtp(served, "secret", bytes)
            Assert.Equal(String.Empty, form.lblStatus.Text)
        End Using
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

End Class
