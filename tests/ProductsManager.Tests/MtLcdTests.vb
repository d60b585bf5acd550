Imports System.Drawing
Imports System.IO
Imports System.Text.RegularExpressions
Imports ProductsManager

''' <summary>frmMT_LCD (product 30, "MT LCD") as frmMain opens it, against the serial stand-in's lcd family.</summary>
Public Class MtLcdTests

    ''' <summary>
    ''' The same name is given to SerialStandIn and typed into the window's port box, which is how
    ''' the two are connected.
    ''' </summary>
    Private Const Port As String = "/dev/ttyUSB10"

    ''' <summary>Opens the window as the program does and picks the port and device ID 1.</summary>
    Private Shared Function OpenLcd() As frmMT_LCD
        Dim main = Global.ProductsManager.My.MyProject.Forms.frmMain
        main.Show()
        ' FindStringExact matches the whole display text and gives -1 if the product is missing.
        main.comboProducts.SelectedIndex = main.comboProducts.FindStringExact("MT LCD")
        main.btnOpen.PerformClick()
        Dim lcd = UI.Opened(Of frmMT_LCD)()
        lcd.comboPorts.Text = Port
        lcd.comboDeviceID.SelectedIndex = 0
        Return lcd
    End Function

    ''' <summary>Answers the window's colour dialog with this colour (OK), or cancels it (Nothing).</summary>
    Private Shared Function PickColour(lcd As frmMT_LCD, colour As Color?) As Action(Of Form)
        Return Sub(f)
                   ' The colour is set on the window's ColorDialog1 before OK, so the window reads
                   ' it back as the chosen colour.
                   If colour.HasValue Then lcd.ColorDialog1.Color = colour.Value
                   UI.Press(f, If(colour.HasValue, "OK", "Cancel"))
               End Sub
    End Function

    ''' <summary>The log lines of this frame name, without the bytes.</summary>
    Private Shared Function Frames(dev As SerialStandIn, name As String) As String()
        ' Log lines look like "name ... rx=bytes". Each line starting with name must contain "
        ' rx=", or Substring(0, -1) throws.
        Return dev.Log().Where(Function(l) l.StartsWith(name)).Select(Function(l) l.Substring(0, l.IndexOf(" rx="))).ToArray
    End Function

    <Fact>
    Public Sub MessagePreviewsFollowColoursTransparencySizeAndPosition()
        UI.Run(Sub()
                   Dim lcd = OpenLcd()
                   Assert.Equal("MT LCD", lcd.Text)

                   UI.Answer(PickColour(lcd, Color.Blue))
                   lcd.btnMessageForeColor2.PerformClick()
                   Assert.Equal(Color.Blue.ToArgb, lcd.lblMessage2.ForeColor.ToArgb)
                   ' The back colour button's text colour previews the chosen fore colour.
                   Assert.Equal(Color.Blue.ToArgb, lcd.btnMessageBackColor2.ForeColor.ToArgb)
                   lcd.checkMessagesTransparent2.Checked = False
                   ' With transparency off, the label shows its own back colour, which is
                   ' Chartreuse here; turning it on again gives Transparent.
                   Assert.Equal(Color.Chartreuse, lcd.lblMessage2.BackColor)
                   lcd.checkMessagesTransparent2.Checked = True
                   Assert.Equal(Color.Transparent, lcd.lblMessage2.BackColor)
                   lcd.comboMessageTextSize2.SelectedItem = "24"
                   Assert.Equal(24.0F, lcd.lblMessage2.Font.Size)
                   ' The font size is given in pixels.
                   Assert.Equal(GraphicsUnit.Pixel, lcd.lblMessage2.Font.Unit)
                   lcd.comboMessageTextPositionY2.SelectedItem = "48"
                   Assert.Equal(48, lcd.lblMessage2.Top)

                   ' There are three answers for three dialogs, in order: Yellow for the back
                   ' colour, cancel for the first fore colour click, and Navy for the second.
                   UI.Answer(PickColour(lcd, Color.Yellow), PickColour(lcd, Nothing), PickColour(lcd, Color.Navy))
                   lcd.btnMessageBackColor3.PerformClick()
                   Assert.Equal(Color.Yellow.ToArgb, lcd.btnMessageForeColor3.BackColor.ToArgb)
                   lcd.checkMessagesTransparent3.Checked = False
                   Assert.Equal(Color.Yellow.ToArgb, lcd.lblMessage3.BackColor.ToArgb)
                   lcd.btnMessageForeColor3.PerformClick()
                   ' Cancel keeps the previous fore colour, which is Red.
                   Assert.Equal(Color.Red.ToArgb, lcd.lblMessage3.ForeColor.ToArgb)
                   lcd.btnMessageForeColor3.PerformClick()
                   Assert.Equal(Color.Navy.ToArgb, lcd.lblMessage3.ForeColor.ToArgb)
                   lcd.comboMessageTextSize3.SelectedItem = "16"
                   Assert.Equal(16.0F, lcd.lblMessage3.Font.Size)
                   lcd.comboMessageTextPositionY3.SelectedItem = "96"
                   Assert.Equal(96, lcd.lblMessage3.Top)
                   Assert.Empty(UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadedImageIsSentInPictureBlocks()
        Dim png = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".png")
        ' The image is 128 x 160 and red, with a blue bottom-right quarter starting at pixel (64,
        ' 80).
        Using bmp As New Bitmap(128, 160), g = Graphics.FromImage(bmp)
            g.Clear(Color.Red)
            g.FillRectangle(Brushes.Blue, 64, 80, 64, 80)
            bmp.Save(png, Imaging.ImageFormat.Png)
        End Using
        Try
            Using dev As New SerialStandIn(Port, 30, "lcd")
                UI.Run(Sub()
                           Dim lcd = OpenLcd()
                           UI.Answer(Sub(f)
                                         ' The open dialog's DropDown combo receives the PNG path.
                                         UI.Descendants(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = png
                                         UI.Press(f, "Open")
                                     End Sub)
                           lcd.btnLoadImage.PerformClick()
                           Assert.Equal(New Size(128, 160), lcd.panelLogo.BackgroundImage.Size)
                           lcd.btnSendImage.PerformClick()
                           Assert.DoesNotContain("fail", lcd.txtInfo.Text)
                           ' The progress bar ends at the block count, 320.
                           Assert.Equal(320, lcd.progressTACodes.Value)
                       End Sub)
                ' A 128 x 160 RGB565 picture is 40960 bytes. It is split into 320 blocks of 128
                ' bytes, sent with indexes 0 to 319 in order.
                Assert.Equal(Enumerable.Range(0, 320).Select(Function(i) "write-picture index=" & i), Frames(dev, "write-picture"))
                ' RGB565, high byte first: red F800 (row 10, left half), blue 001F (row 150, pixel 100).
                Dim picture = dev.Kept("picture.bin")
                ' Each row is 256 bytes (128 pixels x 2), so 20 * 128 + 20 = 2580 is row 10, pixel
                ' 10.
                Assert.Equal(New Byte() {&HF8, 0}, picture.Skip(20 * 128 + 10 * 2).Take(2))
                ' 301 * 128 + 72 = 38600 = 150 * 256 + 100 * 2, which is row 150, pixel 100,
                ' inside the blue quarter.
                Assert.Equal(New Byte() {0, &H1F}, picture.Skip(301 * 128 + 36 * 2).Take(2))
                ' 300 * 128 + 20 = 38420 is row 150, pixel 10, left of the blue quarter, so it is
                ' still red.
                Assert.Equal(New Byte() {&HF8, 0}, picture.Skip(300 * 128 + 10 * 2).Take(2))
            End Using
        Finally
            File.Delete(png)
        End Try
    End Sub

    <Fact>
    Public Sub FixedTextsAndEachTestButtonReachTheDisplay()
        Using dev As New SerialStandIn(Port, 30, "lcd")
            UI.Run(Sub()
                       Dim lcd = OpenLcd()
                       lcd.txtFixedText1.Text = "Welcome"
                       lcd.txtFixedText2.Text = "Hello"
                       lcd.txtFixedText3.Text = "Goodbye"
                       ' One Send writes all three texts, then each Test button shows one, giving
                       ' six OK responses in all.
                       lcd.btnSendFixedTexts.PerformClick()
                       lcd.btnTestFixText1.PerformClick()
                       lcd.btnTestFixText2.PerformClick()
                       lcd.btnTestFixText3.PerformClick()
                       Assert.Equal(6, Regex.Matches(lcd.txtInfo.Text, "Display_TEXT command response - OK").Count)
                   End Sub)
            ' The first three frames come from the Send, one per text; the last three come from
            ' the Test buttons in click order.
            Assert.Equal({"display-text head=007800 text=Welcome", "display-text head=007900 text=Hello", "display-text head=007A00 text=Goodbye",
                          "display-text head=0100DE text=Welcome", "display-text head=0200DE text=Hello", "display-text head=0300DE text=Goodbye"},
                         Frames(dev, "display-text"))
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareVersionShowsMajorDotMinorOrQuestionMark()
        Using dev As New SerialStandIn(Port, 30, "lcd")
            UI.Run(Sub()
                       Dim lcd = OpenLcd()
                       lcd.TabControl1.SelectedTab = lcd.tabFirmwareUpdate
                       ' On a port name that nothing answers on, the version must be left as "?".
                       lcd.comboPorts.Text = Port & "-nothing"
                       lcd.btnGetFirmware.PerformClick()
                       Assert.Equal("?", lcd.lblCurrentFirmware.Text)
                       lcd.comboPorts.Text = Port
                       lcd.btnGetFirmware.PerformClick()
                       ' On the port SerialStandIn listens on, the version is shown as
                       ' major.minor, 2.1.
                       Assert.Equal("2.1", lcd.lblCurrentFirmware.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CounterSendsBothCountsAndTheTime()
        Using dev As New SerialStandIn(Port, 30, "lcd")
            UI.Run(Sub()
                       Dim lcd = OpenLcd()
                       lcd.txtCounterIn.Text = "300"
                       lcd.txtCounterAvailable.Text = "1234"
                       ' One second of slack is allowed, because the frame's time carries whole
                       ' seconds only.
                       Dim before = Date.Now.AddSeconds(-1)
                       lcd.btnCounter.PerformClick()
                       ' The counter frame may arrive after the click returns, so the test waits
                       ' for it.
                       Assert.True(UI.WaitFor(Function() Frames(dev, "display-counter").Any))
                       Dim m = Regex.Match(Frames(dev, "display-counter").Single, "^display-counter in=300 available=1234 time=(\d\d):(\d\d):(\d\d) date=(\d\d)\.(\d\d)\.(\d\d)$")
                       Assert.True(m.Success, Frames(dev, "display-counter").Single)
                       Dim n = Enumerable.Range(1, 6).Select(Function(i) CInt(m.Groups(i).Value)).ToArray
                       ' The groups are hh, mm, ss, dd, MM, yy, so n(5), n(4) and n(3) build the
                       ' date, with 2000 added to the year.
                       Assert.InRange(New Date(2000 + n(5), n(4), n(3), n(0), n(1), n(2)), before, Date.Now)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareUpgradeSendsPagesAndRefusesAnotherDevicesFile()
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Products", "30")
        ' The image is 616 bytes: a 16-byte header and a 600-byte body, with values i Mod 251.
        Dim image = Enumerable.Range(0, 16 + 600).Select(Function(i) CByte(i Mod 251)).ToArray
        ' Byte 4 of the header holds the product number: 30 is accepted, and 31 in the copy is
        ' refused.
        image(4) = 30
        File.WriteAllBytes(Path.Combine(folder, "p30_v9.1.xhb"), image)
        ' ToArray copies the array, so changing other leaves image intact.
        Dim other = image.ToArray
        other(4) = 31
        File.WriteAllBytes(Path.Combine(folder, "p30_v9.2.xhb"), other)
        Try
            Using dev As New SerialStandIn(Port, 30, "lcd")
                UI.Run(Sub()
                           Dim lcd = OpenLcd()
                           lcd.TabControl1.SelectedTab = lcd.tabFirmwareUpdate
                           lcd.comboFirmware.SelectedItem = "9.1"
                           ' One OK is queued for each upgrade's message, "Upgrade finished." and
                           ' then "Firmware is not for this device.".
                           UI.Answer(UI.Click("OK"))
                           lcd.btnUpgradeFirmware.PerformClick()
                           lcd.comboFirmware.SelectedItem = "9.2"
                           UI.Answer(UI.Click("OK"))
                           lcd.btnUpgradeFirmware.PerformClick()
                           Assert.Equal(2, UI.Messages.Count)
                           Assert.EndsWith("Upgrade finished.", UI.Messages(0))
                           Assert.EndsWith("Firmware is not for this device.", UI.Messages(1))
                       End Sub)
                ' The 600 body bytes fill three 256-byte pages (768 bytes). The refused 9.2 file
                ' still gets reset and handshake but no pages, so the check comes after the
                ' handshake.
                Assert.Equal({"reset", "handshake", "page block=0 address=1800 bytes=256", "page block=1 address=1880 bytes=256",
                              "page block=2 address=1900 bytes=256", "end pages=3 bytes=768", "reset", "handshake"},
                             dev.Log().Select(Function(l) l.Substring(0, l.IndexOf(" rx="))))
                ' The header is not sent, and the last page is padded with 768 - 600 = 168 bytes
                ' of 255.
                Assert.Equal(image.Skip(16).Concat(Enumerable.Repeat(CByte(255), 168)), dev.Kept("firmware.bin"))
            End Using
        Finally
            File.Delete(Path.Combine(folder, "p30_v9.1.xhb"))
            File.Delete(Path.Combine(folder, "p30_v9.2.xhb"))
        End Try
    End Sub

End Class
