Imports ProductsManager

''' <summary>frmShowSettings, which turns a configuration that frmMTPAD_GEN2 builds into text.</summary>
Public Class ShowSettingsTests

    <Fact>
    Public Sub ShowsTheDecodedValuesOfAGen2Configuration()
        UI.Run(Sub()
                   Dim g = Gen2Tests.OpenGen2()
                   ' The mode combo is set through its value, a byte of the ModesCode enum, not
                   ' through an index.
                   g.ComboBoxMode.SelectedValue = CByte(frmMTPAD_GEN2.ModesCode.Wiegand)
                   g.ComboBoxOSDPSpeed.SelectedIndex = 4
                   g.ComboBoxOSDPAddress.SelectedIndex = 5
                   g.ComboBoxWiegandMode.SelectedIndex = 2
                   ' The card Wiegand combo is found by name under the window and set through its
                   ' text.
                   UI.Descendants(g).OfType(Of ComboBox).First(Function(c) c.Name = "ComboBoxCardWiegand").Text = "26"
                   g.ComboBaudRate.SelectedIndex = 1
                   g.TxtWS4tName.Text = "Lobby"
                   ' The settings array built by the window is passed in together with the window
                   ' itself and the concept text.
                   Using s As New frmShowSettings(g, g.makeSettingsArray(False), "concept")
                       Dim lines = s.txtSeting.Lines
                       ' Several expected lines, such as the red intensity and the Mifare values,
                       ' come from the window's starting values rather than from the choices
                       ' above.
                       For Each expected In {"Mode: Wiegand", "13.5 MHZ reading: ISO14443-A (Mifare, NTAG)", "125 KHZ reading: EM4100",
                                             "Red intensity: 90 %", "EM Base frequency: 132.23 (EM4100 default) KHz",
                                             "Mifare Tx power: 4.75 V", "Mifare Residual carrier: 75", "Mifare Gain: 50", "Mifare Rx Cutoff freq: 160",
                                             "Mifare Treshold: 5", "Mifare Phase Treshold: 12",
                                             "Baud rate: 115200", "Address: 5", "Vendor ID: E4-1E-0A",
                                             "Card Wiegand Output: 26", "Wiegand mode: EWS_PIN_And_Card", "Baud rate: 19200",
                                             "Name: Lobby", "Concept: concept"}
                           ' Each expected line must appear somewhere in the text; order is not
                           ' checked and extra lines are allowed.
                           Assert.Contains(expected, lines)
                       Next
                   End Using
               End Sub)
    End Sub

End Class
