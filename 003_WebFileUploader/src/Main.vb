' Lets a user pick a local file and upload it to a typed location, either as an HTTP POST through
' WebClient or over FTP through the WinINet declarations in the ftp class. The upload button first
' checks that both the file and the location are filled in. It then branches on which transfer
' radio button is checked and reports errors in the status label. Checking FTP enables the user ID
' and password boxes, and checking HTTP disables them.
Imports System.Net
Imports System.Text

Public Class Main

    <STAThread()> _
    Public Shared Sub StartApplication()
        Application.Run(New Main())
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim FileDirectory As String = ""
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked raises TransferViaHTTP_CheckedChanged when the value changes, so the
        ' form opens in HTTP mode with the credential boxes disabled.
        TransferViaHTTP.Checked = True
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Dim location As String = txtUploadLocation.Text
        Dim NewLocation As String
        Dim file As String = txtFileName.Text
        Dim responseArray() As Byte


        '' VALIDATE
        If Not location = "" And Not file = "" Then
            ' A valid attempt clears both error marks, removing any left by an earlier submit with
            ' an empty field.
            ErrorProvider1.SetError(txtFileName, "")
            ErrorProvider2.SetError(txtUploadLocation, "")

            ' UPLOAD VIA HTTP
            If TransferViaHTTP.Checked = True Then
                '' POST File via HTTP Protocol
                Try

                    NewLocation = location
                    Using webClient As System.Net.WebClient = New System.Net.WebClient()

                        ' UploadFile sends the file as a POST and returns the server's response
                        ' body as bytes; a failed request throws, landing in the Catch below.
                        responseArray = webClient.UploadFile(NewLocation, "POST", file)
                    End Using

                    ' The response body is shown as UTF-8 text, and ResetForeColor undoes the red
                    ' left by an earlier failure.
                    lblStatus.Text = System.Text.Encoding.UTF8.GetString(responseArray)
                    lblStatus.ResetForeColor()
                Catch ex As Exception
                    lblStatus.Text = "ERROR UPLOADING FILE VIA HTTP(POST)" & vbCrLf & ex.Message
                    lblStatus.ForeColor = Color.Red
                End Try

            Else
                '' UPLOAD VIA FTP
                NewLocation = location.ToUpper
                Dim userid As String = txtUserID.Text
                Dim pass As String = txtPassword.Text

                Dim hInternetSession As IntPtr
                Dim hFtpSession As IntPtr
                Dim Success As Integer
                Try


                    '***************************************************
                    ' Begin the Internet session:
                    hInternetSession = ftp.Open("WebClientFtpTransfer", 0, "", "", 0)
                    ' WinINet returns a zero handle on failure; throwing here skips the connect
                    ' and upload and shows the message in red.
                    If hInternetSession = 0 Then Throw New Exception("COuld Not Connect to the Internet")

                    hFtpSession = ftp.Connect(hInternetSession, NewLocation, 21, userid, pass, 1, 0, 0)
                    If hFtpSession = 0 Then Throw New Exception("Could Not Connect to the FTP Server: " & NewLocation)

                    ' The local file's name, without its folder, is the remote name. CInt turns
                    ' True into -1 and False into 0.
                    Success = CInt(ftp.PutFile(hFtpSession, file, IO.Path.GetFileName(file), 0, 0))
                    If Success = 0 Then Throw New Exception("Could Not Upload the File: " & file)

                Catch ex As Exception
                    lblStatus.Text = "ERROR UPLOADING FILE VIA FTP" & vbCrLf & ex.Message
                    lblStatus.ForeColor = Color.Red
                End Try


                ' This runs after the Try block whether the upload succeeded or threw, releasing
                ' the session handle opened above.
                ftp.CloseConnection(hInternetSession)


            End If


        Else
            ' Each empty field gets its own error mark, so both can show at once.
            If file = "" Then
                ErrorProvider1.SetError(txtFileName, "File Name Required")
            End If

            If location = "" Then
                ErrorProvider2.SetError(txtUploadLocation, "Upload Location Required")
            End If
        End If
    End Sub

    Private Sub TransferViaFTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferViaFTP.CheckedChanged
        EnableFTPTransfer()
    End Sub

    Private Sub TransferViaHTTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferViaHTTP.CheckedChanged
        EnableHTTPTransfer()
    End Sub

    ''' <summary>
    ''' Only the FTP branch reads the user ID and password, so HTTP mode disables them.
    ''' </summary>
    Private Sub EnableHTTPTransfer()
        txtUserID.Enabled = False
        txtPassword.Enabled = False
    End Sub

    Private Sub EnableFTPTransfer()
        txtUserID.Enabled = True
        txtPassword.Enabled = True
    End Sub

End Class
