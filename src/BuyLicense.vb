Public Class BuyLicense

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens a browser site going the buy page
        Dim objProcess As New System.Diagnostics.Process()
        Dim Path As String = "http://vendor.example/product_info.php?cPath=23&products_id=35"
        objProcess.StartInfo.FileName = Path
        ' Relies on UseShellExecute defaulting to True so the shell opens the URL in the browser.
        objProcess.Start()


    End Sub
End Class
