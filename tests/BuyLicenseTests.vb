Imports System.IO
Imports System.Threading
Imports Cell_Phone_Image_Converter

Public Class BuyLicenseTests

    <Fact>
    Public Sub BuyNowHandsTheVendorAddressToXdgOpen()
        ' A recording xdg-open, first on PATH.
        Dim bin = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim opened = Path.Combine(bin, "opened")
        ' The script writes the argument to a .part file and then renames it, so the polling loop
        ' below never reads a half-written file.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > """ & opened & ".part"" && mv """ & opened & ".part"" """ & opened & """" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        ' Prepending the folder means this fake is found before any real xdg-open.
        Environment.SetEnvironmentVariable("PATH", bin & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))

        RunProgram(Sub(f)
                       ' The answer is queued before the menu click, because the timer can only
                       ' pick the form up once it has been shown.
                       WhenShown(Function(d) TypeOf d Is BuyLicense,
                                 Sub(d)
                                     DirectCast(d, BuyLicense).Button1.PerformClick()
                                     d.Close()
                                 End Sub)
                       f.BuyFullVersionToolStripMenuItem.PerformClick()
                   End Sub)
        ' The opener runs as a separate process and may finish after the program has closed, so
        ' the test polls every 50 ms for up to ten seconds.
        Dim deadline = Now.AddSeconds(10)
        Do Until File.Exists(opened) OrElse Now > deadline
            Thread.Sleep(50)
        Loop

        Assert.Equal("http://vendor.example/product_info.php?cPath=23&products_id=35", File.ReadAllText(opened))
    End Sub
End Class
