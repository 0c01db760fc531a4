Imports System
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

''' <summary>
''' Resizes the images listed in ListBox2 so their longer side matches the selected device's size,
''' then saves them as JPEG files into the output folder with a filtered prefix. It keeps the last
''' device, prefix and folder in My.Settings, and on load runs a 14-day trial check against an
''' encrypted date kept in the registry.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Set in Form1_Load, which opens or creates the subkey, and never closed afterwards;
    ''' Form1_Load is the only code that uses it.
    ''' </summary>
    Private m_ConfigSection As RegistryKey
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Variable Declarations"
    ''' <summary>
    ''' Each row is {device name, longest screen side in pixels}. Form1_Load copies column 0 into
    ''' ComboBox1, and Button4Convert_Click reads column 1 from the row whose name equals
    ''' ComboBox1.Text. Some names appear twice. Because the lookup keeps scanning after a match,
    ''' the last matching row wins, and every repeated name here carries the same size.
    ''' </summary>
    Dim DeviceList(,) As String = {
        {"AppleiPhone3G", "480"},
        {"AppleiPhone3Gs", "480"},
        {"AT&TTilt8925", "320"},
        {"Audiovox5600", "220"},
        {"Audiovox8910", "160"},
        {"Audiovox8940", "220"},
        {"AudiovoxFlasher", "160"},
        {"AudiovoxPPC6600", "320"},
        {"AudiovoxVox", "160"},
        {"Blackberry6750", "160"},
        {"Blackberry7100", "260"},
        {"Blackberry7230", "240"},
        {"Blackberry7250", "240"},
        {"Blackberry7290", "240"},
        {"Blackberry7520", "240"},
        {"Blackberry7750", "240"},
        {"Blackberry880Series", "320"},
        {"BlackberryBold9700", "480"},
        {"BlackberryCurve8300", "320"},
        {"BlackberryCurve8310", "320"},
        {"BlackberryCurve8320", "320"},
        {"BlackberryCurve8330", "320"},
        {"BlackberryCurve8350i", "320"},
        {"BlackberryCurve8520", "320"},
        {"BlackberryCurve8900", "480"},
        {"BlackberryPerl8100", "260"},
        {"BlackberryPerl8110", "260"},
        {"BlackberryPerl8120", "260"},
        {"BlackberryPerl8130", "260"},
        {"BlackberryPerlFlip8220external", "160"},
        {"BlackberryPerlFlip8220internal", "320"},
        {"BlackberryPerlFlip8230extrenal", "160"},
        {"BlackberryPerlFlip8230internal", "320"},
        {"BlackberryStorm", "480"},
        {"BlackberryTour", "480"},
        {"Blackbertty7250", "240"},
        {"DangerSikdekickII", "240"},
        {"HTCDream", "480"},
        {"KyiceraEnergi", "108"},
        {"Kyocera7135", "160"},
        {"Kyocera7135", "160"},
        {"KyoceraDorado", "128"},
        {"KyoceraEngeri", "108"},
        {"KyoceraKoi", "176"},
        {"KyoceraKX424", "104"},
        {"KyoceraKX440", "104"},
        {"KyoceraKX444", "104"},
        {"KyoceraMilan", "128"},
        {"KyoceraRoyale", "104"},
        {"KyoceraSE44", "128"},
        {"KyoceraSlider", "128"},
        {"KyoceraSoHo", "128"},
        {"LG1400", "160"},
        {"LG225", "160"},
        {"LG535", "220"},
        {"LGA7110", "160"},
        {"LGAX4750", "128"},
        {"LGAX5000", "160"},
        {"LGc1300", "128"},
        {"LGC1500", "128"},
        {"LGC2000", "160"},
        {"LGF9100", "160"},
        {"LGMM-535", "220"},
        {"LGPM325", "160"},
        {"LGUX4750", "128"},
        {"LGVX3200", "128"},
        {"LGVX-3300", "128"},
        {"LGVX-5200", "160"},
        {"LGVX6100", "160"},
        {"LGVX-6100", "160"},
        {"LGVX-7000", "220"},
        {"LGVX-8100", "220"},
        {"MotorolaA840", "220"},
        {"MotorolaCLIQ", "480"},
        {"MotorolaE815", "220"},
        {"Motorolai265", "128"},
        {"Motorolai275", "128"},
        {"Motorolai325", "96"},
        {"Motorolai355", "130"},
        {"Motorolai550", "220"},
        {"Motorolai560", "130"},
        {"Motorolai605", "220"},
        {"Motorolai680", "220"},
        {"Motorolai730", "130"},
        {"Motorolai760", "220"},
        {"Motorolai830", "130"},
        {"MotorolaRAZR", "220"},
        {"MotorolaRAZRV3", "220"},
        {"Motorolav180", "128"},
        {"MotorolaV188", "128"},
        {"Motorolav220", "128"},
        {"MotorolaV262", "128"},
        {"Motorolav262", "128"},
        {"MotorolaV262", "128"},
        {"Motorolav265", "128"},
        {"Motorolav266", "128"},
        {"MotorolaV330", "220"},
        {"Motorolav540", "220"},
        {"Motorolav551", "220"},
        {"Motorolav60p", "320"},
        {"Motorolav710", "220"},
        {"Nokai6255", "160"},
        {"Nokia3120", "128"},
        {"Nokia3220", "128"},
        {"Nokia6010", "95"},
        {"Nokia6019i", "95"},
        {"Nokia6225", "128"},
        {"Nokia6230", "128"},
        {"Nokia6620", "208"},
        {"NokiaN95", "320"},
        {"NokiaShorty", "95"},
        {"Nokiaa6010", "96"},
        {"PalmPixi", "480"},
        {"PalmPre", "480"},
        {"PalmTreoPro", "320"},
        {"Samsunga560", "160"},
        {"Samsunga570", "160"},
        {"Samsunga650", "160"},
        {"Samsunga670", "160"},
        {"Samsunga790", "220"},
        {"Samsunga800", "320"},
        {"Samsunga840", "160"},
        {"Samsunga880", "220"},
        {"Samsunga890", "220"},
        {"Samsunga900", "320"},
        {"Samsunga920", "220"},
        {"Samsunga940", "220"},
        {"Samsungc207", "128"},
        {"Samsunge317", "160"},
        {"Samsunge335", "160"},
        {"Samsunge635", "160"},
        {"Samsungi600", "220"},
        {"Samsungi730", "320"},
        {"Samsungn330", "160"},
        {"Samsungp207", "220"},
        {"Samsungp735", "220"},
        {"Samsungx475", "160"},
        {"Samsungx495", "160"},
        {"SamsungX497", "160"},
        {"Sanyo200", "128"},
        {"Sanyo2300", "128"},
        {"Sanyo4920", "128"},
        {"Sanyo5600", "320"},
        {"Sanyo7400", "220"},
        {"Sanyo8200", "160"},
        {"Sanyo8300", "220"},
        {"Sanyo9000", "320"},
        {"Sasmunga680", "128"},
        {"SES710a", "320"},
        {"SET237", "108"},
        {"SiemensC66", "130"},
        {"SiemensCF62T", "130"},
        {"SiemensS66", "176"},
        {"SiemensSX66", "320"},
        {"TMobileMyTouch3G", "480"},
        {"TmobileG1", "480"},
        {"Treo650", "320"},
        {"XEZ500", "160"}
    }

    ' Replace with the product's own key and IV.
    Private key() As Byte = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8, _
        &H9, &HA, &HB, &HC, &HD, &HE, &HF, &H10, _
        &H11, &H12, &H13, &H14, &H15, &H16, &H17, &H18}
    ''' <summary>
    ''' Encrypt and Decrypt both use this key and IV. TripleDES takes a 16- or 24-byte key and an
    ''' 8-byte IV. Changing either value stops Decrypt from reading dates already written to the
    ''' registry, so Form1_Load would fail on an existing install.
    ''' </summary>
    Private iv() As Byte = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}

#End Region
#Region "Button Clicks"
    Private Sub Button1Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1Add.Click
        Dim strFileName As String
        ' With multi-select, FileNames holds every chosen path. Paths are added as they stand,
        ' without removing duplicates, so a file listed twice is converted twice.
        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            For Each strFileName In OpenFileDialog2.FileNames
                ListBox2.Items.Add(strFileName)
            Next
        End If
    End Sub

    Private Sub Button2Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2Remove.Click
        Dim i As Integer
        ' The count is fixed when the loop starts. Each pass removes the last item that is still
        ' selected, which also drops it from SelectedItems, so the index always stays valid.
        For i = 0 To ListBox2.SelectedItems.Count - 1
            ListBox2.Items.Remove(ListBox2.SelectedItems.Item(ListBox2.SelectedItems.Count - 1))
        Next
    End Sub
    Private Sub Button3Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3Clear.Click
        ListBox2.Items.Clear()
    End Sub
    Private Sub Button4Convert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4Convert.Click
        ' Pumps window messages for about half a second so the "Converting.." text is painted
        ' before the blocking conversion loop starts.
        Dim T1 As Date = Now.AddMilliseconds(500)
        ToolStripStatusLabel1.Text = "Converting.. "
        Do
            Application.DoEvents()
        Loop While Now <= T1

        ' Maximum is count - 1. With an empty list the bar's bounds are left unchanged.
        If ListBox2.Items.Count > 0 Then
            ToolStripProgressBar1.Minimum = 0
            ToolStripProgressBar1.Maximum = ListBox2.Items.Count - 1
        End If
        Dim strFileName As String
        Dim strOutputPath As String
        Dim i As Integer
        Dim newWidth As Integer
        Dim newHeight As Integer
        Dim ratio As Decimal
        Dim screenSize As Integer
        Dim prefix As String
        Dim prefixCheck As String
        Dim j As Integer
        Dim g As Integer

        strOutputPath = TextBox2.Text & Path.DirectorySeparatorChar
        ' Default longest side, used when ComboBox1.Text matches no row in DeviceList.
        screenSize = 100
        prefix = TextBox1.Text
        prefixCheck = "!@#$%^&*()?><~`+=|/.',{}[];:-%_20"
        ' Removes every character of prefixCheck from the prefix. That set includes '2', '0', '_'
        ' and '%', so "my-pics_2020" becomes "mypics".
        For g = 0 To Len(prefixCheck)
            prefix = Replace(prefix, Mid(prefixCheck, g + 1, 1), "")
        Next


        ' When the filtered prefix exactly equals this word, the owner message box appears first,
        ' and conversion then goes on as usual with that word as the prefix.
        If prefix IsNot Nothing Then
            If prefix.Equals("WhatWouldTheOwnerDo") Then
                WaterMark()
            End If
        End If

        For i = 0 To DeviceList.GetUpperBound(0)
            If ComboBox1.Text = DeviceList(i, 0) Then
                ' Column 1 is a string and is converted implicitly to Integer here.
                screenSize = DeviceList(i, 1)
            End If
        Next i

        For j = 0 To ListBox2.Items.Count - 1
            ToolStripProgressBar1.PerformStep()
            strFileName = CType(ListBox2.Items.Item(j), String)
            ' InStrRev returns the 1-based position of the last separator, and Substring treats it
            ' as a 0-based start, so only the file name after that separator is kept. For
            ' "C:\in\a.png" with prefix "x" and output "D:\out", the result is "D:\out\xa.png".
            ' The original extension is kept even though the content is JPEG.
            strFileName = strOutputPath & prefix & strFileName.Substring(InStrRev(strFileName, Path.DirectorySeparatorChar))
            ' Disposing the previous image releases the file that Image.FromFile keeps open, so
            ' the preview does not pile up locked files.
            If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
            PictureBox1.Image = System.Drawing.Bitmap.FromFile(CType(ListBox2.Items.Item(j), String))
            ' ratio is the longer side divided by screenSize, so the longer side becomes
            ' screenSize and the other side is scaled in proportion. For 1200x800 with 320: ratio
            ' 3.75, width 320, height 213.33, which Convert.ToInt32 rounds to 213. Images smaller
            ' than screenSize get ratio < 1 and are enlarged.
            If PictureBox1.Image.Width > PictureBox1.Image.Height Then
                ratio = PictureBox1.Image.Width / screenSize
            Else
                ratio = PictureBox1.Image.Height / screenSize
            End If
            newWidth = Convert.ToInt32(PictureBox1.Image.Width / ratio)
            newHeight = Convert.ToInt32(PictureBox1.Image.Height / ratio)
            ' The new bitmap becomes the preview image after the source is disposed. It stays
            ' alive until the next pass disposes it through PictureBox1.Image, or it remains shown
            ' after the last file.
            Dim bmp As New System.Drawing.Bitmap(newWidth, newHeight)
            Using g2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                g2.DrawImage(PictureBox1.Image, 0, 0, bmp.Width, bmp.Height)
            End Using
            PictureBox1.Image.Dispose()
            PictureBox1.Image = bmp
            ' The format is always JPEG, whatever extension strFileName carries.
            bmp.Save(strFileName, System.Drawing.Imaging.ImageFormat.Jpeg)

        Next
        ' Resets the bar after the loop so the next run starts from zero.
        ToolStripProgressBar1.Value = 0
        ToolStripStatusLabel1.Text = "Ready"
    End Sub

#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox2.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Runs on every close, including the Me.Close() in the expired-trial branch of Form1_Load, so
    ''' settings are saved even then.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.saved_device = ComboBox1.Text
        My.Settings.saved_prefix = TextBox1.Text
        My.Settings.saved_output_path = TextBox2.Text
        My.Settings.Save()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the device list and restores the saved fields first, then runs the trial check, which
    ''' may close the form before it is shown.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To DeviceList.GetUpperBound(0)
            ComboBox1.Items.Add(DeviceList(i, 0))
        Next i
        ComboBox1.Text = My.Settings.saved_device
        TextBox1.Text = My.Settings.saved_prefix
        TextBox2.Text = My.Settings.saved_output_path

        ' registers 1st time - encrypted registry key is saved in registry
        Dim strDate As String = Today()
        ' Today's date as text, encrypted and Base64-encoded. It is written to the registry only
        ' when no value exists yet.
        strDate = Convert.ToBase64String(Encrypt(strDate))
        ' Opened writable because the value may be set on first run; CreateSubKey covers the case
        ' where the subkey is absent.
        m_ConfigSection = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Adobe\PDF Settings", True)
        If m_ConfigSection Is Nothing Then m_ConfigSection = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Adobe\PDF Settings")
        'decrypts registry key
        Dim results_registry As String = m_ConfigSection.GetValue("{65B2E542-E491-4762-90DB-C18B1200A093}", "<Nothing>")
        Dim results_registry2 As String
        'if {65B2E542-E491-4762-90DB-C18B1200A093} not found, creates it
        If results_registry.Equals("<Nothing>") = True Then
            ' Stores the encrypted date and then reads it back, so the decode below always works
            ' on registry text.
            m_ConfigSection.SetValue("{65B2E542-E491-4762-90DB-C18B1200A093}", strDate)
            results_registry = m_ConfigSection.GetValue("{65B2E542-E491-4762-90DB-C18B1200A093}", "<Nothing>")
        End If

        ' Base64 to bytes, TripleDES decryption, then UTF-8 back to the date string written
        ' earlier.
        results_registry2 = Decrypt(Convert.FromBase64String(results_registry))

        ' The string is parsed with the current culture, the same one that turned Today() into
        ' text when it was stored.
        Dim results2 As Date = CType(results_registry2, Date)
        ' Days from today to stored date + 14. If the stored day is D and today is D+9, this gives
        ' 14 - 9 = 5 days left.
        Dim days_diff As Integer = DateDiff("d", Today(), DateAdd("d", 14, results2))
        If days_diff > 0 Then
            Me.Text = "Cell Phone Image Converter(" & days_diff.ToString & "days left to buy a license)"
        Else
            Me.Text = "Your Subscription has expired"
            Me.Text = "Your Subscription has expired"
            BuyLicense.ShowDialog()
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' UTF-8 bytes are run through TripleDES with the provider's defaults, CBC mode and PKCS7
    ''' padding. FlushFinalBlock writes the padded last block, so the output length is a multiple of
    ''' 8: 10 input bytes become 16. The memory stream is read before cryptStream.Close, because
    ''' closing the CryptoStream also closes memStream.
    ''' </summary>
    Public Function Encrypt(ByVal plainText As String) As Byte()
        Dim plainBytes() As Byte
        Dim encryptedBytes() As Byte
        Dim utf8Encoder As New System.Text.UTF8Encoding
        plainBytes = utf8Encoder.GetBytes(plainText)

        ' Create TripleDESCryptoServiceProvider object.
        Dim cryptoProvider As New TripleDESCryptoServiceProvider()

        Dim encryptor As ICryptoTransform = cryptoProvider.CreateEncryptor(key, iv)

        Dim memStream As New MemoryStream()
        Dim cryptStream As New CryptoStream(memStream, encryptor, CryptoStreamMode.Write)
        cryptStream.Write(plainBytes, 0, plainBytes.Length)
        cryptStream.FlushFinalBlock()
        memStream.Position = 0
        ReDim encryptedBytes(CInt(memStream.Length - 1))
        memStream.Read(encryptedBytes, 0, CInt(memStream.Length))
        cryptStream.Close()
        Return encryptedBytes
    End Function

    ''' <summary>
    ''' Reverses Encrypt using the same key and IV, writing the ciphertext through the decryptor
    ''' into memory. FlushFinalBlock checks and strips the padding, so data that is truncated or was
    ''' encrypted under another key throws a CryptographicException instead of returning text.
    ''' </summary>
    Public Function Decrypt(ByVal inputInBytes() As Byte) As String
        Dim decryptedBytes() As Byte
        Dim utf8Encoder As New System.Text.UTF8Encoding
        ' Create TripleDESCryptoServiceProvider object

        Dim cryptoProvider As New TripleDESCryptoServiceProvider()
        Dim decryptor As ICryptoTransform = cryptoProvider.CreateDecryptor(key, iv)

        Dim memStream As New MemoryStream()
        Dim cryptStream As New CryptoStream(memStream, decryptor, CryptoStreamMode.Write)
        cryptStream.Write(inputInBytes, 0, inputInBytes.Length)
        cryptStream.FlushFinalBlock()
        memStream.Position = 0

        ' Sized to the plaintext length. An empty plaintext gives ReDim(-1), an empty array, which
        ' decodes to an empty string.
        ReDim decryptedBytes(CInt(memStream.Length - 1))
        memStream.Read(decryptedBytes, 0, CInt(memStream.Length))
        cryptStream.Close()

        Dim utf8Decoder As New System.Text.UTF8Encoding
        Return utf8Decoder.GetString(decryptedBytes)
    End Function
    ''' <summary>
    ''' Only shows fixed owner fields in a message box. No image is changed; Button4Convert_Click
    ''' calls it when the prefix matches its trigger word.
    ''' </summary>
    Sub WaterMark()
        Dim Owner As String = "Sample Owner"
        Dim Address As String = "100 Example Street"
        Dim City As String = "Sampleville"
        Dim State As String = "Example State"
        Dim Zip As String = "00000"

        MessageBox.Show("WaterMark: " & Owner & ", " & Address & ", " & City & ", " & State & ", " & Zip)
    End Sub

    Private Sub BuyFullVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyFullVersionToolStripMenuItem.Click
        ' Opens the purchase dialog modally. Unlike the expiry path in Form1_Load, the form stays
        ' open afterwards.
        BuyLicense.ShowDialog()

    End Sub
End Class
