Imports Microsoft.Win32
Imports Cell_Phone_Image_Converter

Public Class StartTests

    <Fact>
    Public Sub FirstStartStoresTheDateAndCountsFourteenDays()
        Dim title As String = Nothing
        Dim phones As New List(Of String)
        RunProgram(Sub(f)
                       title = f.Text
                       phones.AddRange(f.ComboBox1.Items.Cast(Of String))
                   End Sub)

        ' On a registry that has never seen the program, the title counts the whole 14 days.
        Assert.Equal("Cell Phone Image Converter(14days left to buy a license)", title)
        ' The stored value is Base64 text of the bytes that Encrypt returns.
        Dim stored = CStr(Registry.CurrentUser.OpenSubKey(TrialKey).GetValue(TrialValue))
        Using f As New Form1
            ' Encrypt and Decrypt are instance members, so a fresh Form1 decodes the value; it
            ' must equal today's date as text.
            Assert.Equal(CStr(Today), f.Decrypt(Convert.FromBase64String(stored)))
        End Using
        Assert.Equal("AppleiPhone3G", phones.First())
        Assert.Equal("XEZ500", phones.Last())
    End Sub

    <Fact>
    Public Sub ExpiredTrialShowsBuyLicenseAndEnds()
        ' The key is cleared first, so the value planted below is the only trial state.
        FreshRegistry()
        Using f As New Form1
            ' Fifteen days back is one day past the 14-day trial.
            Registry.CurrentUser.CreateSubKey(TrialKey).SetValue(TrialValue, Convert.ToBase64String(f.Encrypt(CStr(Today.AddDays(-15)))))
        End Using
        Dim title As String = Nothing
        StartProgram(Sub() WhenShown(Function(f) TypeOf f Is BuyLicense,
                                     Sub(f)
                                         ' The timer runs on the program's thread, so My.Forms
                                         ' there gives the running Form1.
                                         title = Cell_Phone_Image_Converter.My.MyProject.Forms.Form1.Text
                                         ' StartProgram waits for the program thread to end, so
                                         ' the test finishes only if closing this form ends the
                                         ' program.
                                         f.Close()
                                     End Sub))

        Assert.Equal("Your Subscription has expired", title)
    End Sub

    <Fact>
    Public Sub FileExitKeepsPhonePrefixAndFolderForTheNextStart()
        RunProgram(Sub(f)
                       f.ComboBox1.Text = "PalmPre"
                       f.TextBox1.Text = "pre"
                       f.TextBox2.Text = "/tmp/out"
                       f.ExitToolStripMenuItem.PerformClick()
                   End Sub)
        ' Reload drops the in-memory settings, so the second run sees only what Exit saved.
        Cell_Phone_Image_Converter.My.MySettings.Default.Reload()

        Dim shown As String() = Nothing
        RunProgram(Sub(f) shown = {f.ComboBox1.Text, f.TextBox1.Text, f.TextBox2.Text})

        Assert.Equal({"PalmPre", "pre", "/tmp/out"}, shown)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersionAndOkClosesIt()
        Dim shown As String() = Nothing
        RunProgram(Sub(f)
                       AnswerDialog("OK", Sub(d) shown = {d.Text, DirectCast(d, About).Label1.Text, DirectCast(d, About).Label2.Text})
                       f.AboutToolStripMenuItem.PerformClick()
                   End Sub)

        ' The version text comes from the assembly's version number.
        Assert.Equal({"About Cell Phone Image Converter", "Cell Phone Image Converter", "Version 1.0.0.0"}, shown)
    End Sub
End Class
