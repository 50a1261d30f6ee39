''' <summary>
''' Entry point: calls Main.StartApplication on a single-threaded apartment thread, as Windows Forms
''' needs.
''' </summary>
Module Program

    <STAThread()> _
    Sub Main()
        WebFileUploader.Main.StartApplication()
    End Sub

End Module
