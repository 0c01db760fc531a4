Public Class BuyLicense

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens a browser site going the buy page
        Dim objProcess As New System.Diagnostics.Process()
        Dim Path As String = "http://vendor.example/product_info.php?cPath=23&products_id=35"
        objProcess.StartInfo.FileName = Path
        ' On Windows UseShellExecute's default True lets the shell open the URL in the browser;
        ' on Unix xdg-open is started with the URL as its argument, as Mono's shell execute does not run it.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            objProcess.StartInfo.UseShellExecute = False
            objProcess.StartInfo.FileName = "xdg-open"
            objProcess.StartInfo.Arguments = Path
        End If
        objProcess.Start()


    End Sub
End Class
