Imports System.Drawing
Imports System.IO
Imports WebFileUploader
Imports Xunit

Public Class HttpUploadTests

    <Fact>
    Public Sub UploadViaHttpSavesTheFileAndShowsTheAnswer()
        Dim received As String = NewFolder()
        ' The receiver gets a free port, so it does not depend on a fixed one. Start blocks until
        ' that port accepts connections.
        Dim port As Integer = FreePort()
        Dim receiver As Process = Start("python3", """" & RepoFile("stubs/upload_receiver.py") & """ " & port & " """ & received & """", port)
        Try
            Dim sent As String = Path.Combine(NewFolder(), "report.bin")
            ' The bytes include zero, 255, CR LF and two dashes, so an upload that trims them or
            ' changes line endings would not match.
            Dim bytes As Byte() = {72, 105, 0, 255, 13, 10, 45, 45}
            File.WriteAllBytes(sent, bytes)
            Using form As New Main()
                form.Show()
                form.txtFileName.Text = sent
                form.txtUploadLocation.Text = "http://127.0.0.1:" & port & "/upload"
                form.btnUpload.PerformClick()
                ' The label must show exactly what the receiver answered: the saved name and the
                ' 8-byte length of the array above.
                Assert.Equal("Saved report.bin (8 bytes)", form.lblStatus.Text)
            End Using
            Assert.Equal(bytes, File.ReadAllBytes(Path.Combine(received, "report.bin")))
        Finally
            receiver.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub UploadViaHttpToNoServerShowsTheErrorInRed()
        Dim sent As String = Path.Combine(NewFolder(), "report.txt")
        File.WriteAllText(sent, "report")
        Using form As New Main()
            form.Show()
            form.txtFileName.Text = sent
            ' A port that FreePort just released is expected to have no listener, so the POST
            ' fails and the error path is taken.
            form.txtUploadLocation.Text = "http://127.0.0.1:" & FreePort() & "/upload"
            form.btnUpload.PerformClick()
            Assert.StartsWith("ERROR UPLOADING FILE VIA HTTP(POST)", form.lblStatus.Text)
            Assert.Equal(Color.Red, form.lblStatus.ForeColor)
        End Using
    End Sub

End Class
