Imports System.IO
Imports HOAI30

''' <summary>
''' Saving and opening a calculation (.hbr), from the menu and as the program's argument.
''' </summary>
Public Class DateiTests

    ''' <summary>
    ''' One file serves all tests here, so each test that uses it deletes or overwrites it first.
    ''' </summary>
    Private ReadOnly Datei As String = Path.Combine(Path.GetTempPath(), "HOAI30-Test.hbr")

    ''' <summary>
    ''' A calculation in HOAI 2002 (§ 16) with every kind of value the file holds.
    ''' </summary>
    Private Function Berechnung2002() As frmMain
        ' The values are set away from the defaults, so any value lost on saving or opening shows
        ' up as a difference in Anzeige.
        Dim Fenster = Hauptfenster()
        Fenster.mnu2002.PerformClick()
        Fenster.cbxHonorarzone.SelectedIndex = 2
        Fenster.cbxhonorarsatz.SelectedIndex = 7
        ' Index 7 takes the typed rate, and 12,5 % is stored in the file as 0.125.
        Eingeben(Fenster.txtHonorarsatz, "12,5")
        Eingeben(Fenster.txtEingangsangabe, "480.000")
        Fenster.optLeistungsbildSub2.Checked = True
        Bewerten(Fenster, 4, 20)
        Fenster.chkUmbauten.Checked = True
        Eingeben(Fenster.txtUmbauSatz, "33")
        Eingeben(Fenster.txtBesondereLeistungen, "1.234,5")
        Fenster.chkBesondereLeistungenNebenkostenwirksam.Checked = True
        Eingeben(Fenster.txtNebenkostensatz, "6")
        Return Fenster
    End Function

    Private Function Anzeige(ByVal Fenster As frmMain) As String
        ' All shown values go into one string, so a single Assert.Equal compares the whole window.
        Return String.Join("|", Fenster.Text, Fenster.cbxParargraph.Text, Fenster.cbxHonorarzone.Text, Fenster.txtHonorarsatz.Text, Fenster.txtEingangsangabe.Text, Fenster.txtGrundhonorar.Text, Fenster.optLeistungsbildSub2.Checked, Fenster.txtGesamtbewertung.Text, Fenster.chkUmbauten.Checked, Fenster.txtUmbauSatz.Text, Fenster.txtBesondereLeistungen.Text, Fenster.chkBesondereLeistungenNebenkostenwirksam.Checked, Fenster.txtNebenkosten.Text, Fenster.txtBruttohonorar.Text)
    End Function

    <Fact>
    Public Sub GespeicherteBerechnungOeffnetSichWieGespeichert()
        File.Delete(Datei)
        Dim Fenster = Berechnung2002()
        Dim Vorher As String = Anzeige(Fenster)
        ' Save As is answered with the file's path.
        Beantworten(Sub() Fenster.mnuSpeichernUnter.PerformClick(), Datei)
        ' Numbers culture-independent, so that the file opens under any culture.
        Assert.Contains("Honorarsatz=0.125", File.ReadAllLines(Datei))
        ' Saving clears the changed flag.
        Assert.False(Standard.MyHonorarberechnung.DataChanged)

        ' A fresh window, so the values can only come from the file.
        Fenster = Hauptfenster()
        Beantworten(Sub() Fenster.mnuOeffnen.PerformClick(), Datei)
        Assert.Equal(Vorher, Anzeige(Fenster))
        Assert.Equal("HOAI-Honorarrechner 3.0, HOAI 2002", Fenster.Text)
        ' Opening does not count as a change.
        Assert.False(Standard.MyHonorarberechnung.DataChanged)
    End Sub

    ''' <summary>
    ''' Phase 9's rating is still being typed when a calculation of five phases (§ 20) opens:
    ''' leaving the cell then rates no phase and the program goes on.
    ''' </summary>
    <Fact>
    Public Sub OffeneBewertungEinerPhaseDieDieGeoeffneteTafelNichtHat()
        File.Delete(Datei)
        Dim Fenster = Hauptfenster()
        ' Table 0 is § 20, which has five phases.
        Fenster.cbxParargraph.SelectedIndex = 0
        Beantworten(Sub() Fenster.mnuSpeichernUnter.PerformClick(), Datei)
        Fenster = Hauptfenster()
        With Fenster.dgvLeistungsphasen
            ' Phase 9's rating cell (row 8, column 2) is being edited when the file opens. EndEdit
            ' comes only afterwards, when that row no longer belongs to a phase: the cell stays
            ' empty and the total stays 100.
            .CurrentCell = .Item(2, 8)
            .EditingControl.Text = "5"
            Beantworten(Sub() Fenster.mnuOeffnen.PerformClick(), Datei)
            .EndEdit()
            Assert.Equal("", .Item(2, 8).Value)
        End With
        Assert.Equal("§ 20", Fenster.cbxParargraph.Text)
        Assert.Equal("100,0", Fenster.txtGesamtbewertung.Text)
    End Sub

    <Fact>
    Public Sub NeuBeginntNachRueckfrageMitDerTafelAusDenEinstellungen()
        Dim Fenster = Berechnung2002()
        ' Neu asks first, and the answer is No. The window then returns to the table from the
        ' settings: § 34, 25 565 €, Mindestsatz, net 2 291,10 €.
        Assert.Contains("HOAI-Honorarrechner", Beantworten(Sub() Fenster.mnuNeu.PerformClick(), DialogResult.No))
        Assert.Equal("HOAI-Honorarrechner 3.0, HOAI 2009", Fenster.Text)
        Assert.Equal("§ 34", Fenster.cbxParargraph.Text)
        Assert.Equal("25.565,00 €", Fenster.txtEingangsangabe.Text)
        Assert.Equal("Mindestsatz", Fenster.cbxhonorarsatz.Text)
        Assert.Equal("2.291,10 €", Fenster.txtNettohonorar.Text)
        Assert.False(Standard.MyHonorarberechnung.DataChanged)
    End Sub

    <Fact>
    Public Sub OptionenGeltenFuerNeueBerechnungenAbbrechenLaesstSieStehen()
        Dim Fenster = Hauptfenster()
        Dim Einstellungen = HOAI30.My.MySettings.Default
        Try
            Assert.Contains("Optionen", Beantworten(Sub() Fenster.mnuOptionen.PerformClick(), New Action(Of Form)(
                Sub(Dialog As frmOptions)
                    ' Table index 8 and 7 % are stored with OK, and they take effect at the next
                    ' Neu.
                    Dialog.cbxHOAITafel.SelectedIndex = 8
                    Dialog.txtNebenkostensatz.Text = "7,00 %"
                    Dialog.OK_Button.PerformClick()
                End Sub)))
            Assert.Equal(8S, Einstellungen.HOAITafel)
            Assert.Equal(0.07, Einstellungen.Nebenkostensatz, 6)
            Fenster.mnuNeu.PerformClick()
            Assert.Equal("§ 43", Fenster.cbxParargraph.Text)
            Assert.Equal("7,00 %", Fenster.txtNebenkostensatz.Text)

            Beantworten(Sub() Fenster.mnuOptionen.PerformClick(), New Action(Of Form)(
                Sub(Dialog As frmOptions)
                    ' Cancel leaves the stored rate at 7 %.
                    Dialog.txtNebenkostensatz.Text = "9,00 %"
                    Dialog.Cancel_Button.PerformClick()
                End Sub))
            Assert.Equal(0.07, Einstellungen.Nebenkostensatz, 6)

            ' HOAI 2002 § 99, its 19th table, with OK, then HOAI 2009 chosen and cancelled: the
            ' edition stays, and the dialog made anew, as at the next start, opens on § 99.
            Beantworten(Sub() Fenster.mnuOptionen.PerformClick(), New Action(Of Form)(
                Sub(Dialog As frmOptions)
                    ' Index 1 of the edition box is stored as 6 in HOAIAusgabe.
                    Dialog.cbxHOAIAusgabe.SelectedIndex = 1
                    Dialog.cbxHOAITafel.SelectedIndex = 18
                    Dialog.OK_Button.PerformClick()
                End Sub))
            Beantworten(Sub() Fenster.mnuOptionen.PerformClick(), New Action(Of Form)(
                Sub(Dialog As frmOptions)
                    Dialog.cbxHOAIAusgabe.SelectedIndex = 0
                    Dialog.Cancel_Button.PerformClick()
                End Sub))
            Assert.Equal(6S, Einstellungen.HOAIAusgabe)
            HOAI30.My.MyProject.Forms.frmOptions.Dispose()
            ' Filled inside the dialog handler and read after the dialog has closed.
            Dim Tafel As String = Nothing
            Beantworten(Sub() Fenster.mnuOptionen.PerformClick(), New Action(Of Form)(
                Sub(Dialog As frmOptions)
                    Tafel = Dialog.cbxHOAITafel.Text
                    Dialog.Cancel_Button.PerformClick()
                End Sub))
            Assert.Equal("§ 99", Tafel)
        Finally
            ' The settings as they were stored before the test.
            Einstellungen.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub AbgebrochenesSpeichernBeimSchliessenHaeltDasFensterOffen()
        Dim Fenster = Hauptfenster()
        ' The changed input makes closing ask whether to save.
        Eingeben(Fenster.txtEingangsangabe, "300.000")
        ' Yes to saving, then Cancel in Save As. The returned titles show that both dialogs
        ' appeared, in that order.
        Dim Titel = Beantworten(Sub() Fenster.Close(), DialogResult.Yes, DialogResult.Cancel)
        Assert.Equal({"HOAI-Honorarrechner", "Save As"}, Titel)
        ' Cancelling the save also cancels the close, and the changes remain unsaved.
        Assert.True(Fenster.Visible)
        Assert.True(Standard.MyHonorarberechnung.DataChanged)
    End Sub

    <Fact>
    Public Sub BeschaedigteDateiLaesstDieBerechnungUnveraendert()
        ' A file with only three keys, one of them Zone=9.
        File.WriteAllText(Datei, "Ausgabe=6" & vbLf & "Tafel=0" & vbLf & "Zone=9")
        Dim Fenster = Hauptfenster()
        Eingeben(Fenster.txtEingangsangabe, "300.000")
        Dim Vorher As String = Anzeige(Fenster)
        ' The changed input makes opening ask first, and the answer is No. The file dialog then
        ' gets the path.
        Beantworten(Sub() Fenster.mnuOeffnen.PerformClick(), DialogResult.No, Datei)
        Assert.Equal(Vorher, Anzeige(Fenster))
        ' No file name is taken over from the failed open.
        Assert.Equal("", Standard.MyHonorarberechnung.UserFileName)
    End Sub

    ''' <summary>
    ''' The program started with the file shows its name (answered through the X display), then
    ''' saves with Ctrl+S what it opened, into the same file.
    ''' </summary>
    <Fact>
    Public Sub StartMitDateiOeffnetSie()
        File.Delete(Datei)
        Dim Fenster = Berechnung2002()
        ' With a file name set, Speichern writes there without a dialog.
        Standard.MyHonorarberechnung.UserFileName = Datei
        Fenster.mnuSpeichern.PerformClick()
        Dim Inhalt As String = File.ReadAllText(Datei)
        ' The file is back-dated by an hour, so the time check below passes only if the started
        ' program writes it again.
        File.SetLastWriteTime(Datei, Now.AddHours(-1))
        Beantworten(Sub() Fenster.Close(), DialogResult.No)

        Dim Programm As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HOAI30.exe")
        MitProbezeit(0, Sub()
                            ' The program runs under mono with the file as its argument.
                            Using Prozess As Process = Process.Start(New ProcessStartInfo("mono", """" & Programm & """ """ & Datei & """") With {.UseShellExecute = False})
                                Try
                                    ' Return answers the first window, titled with the program's
                                    ' name. The main window is then addressed by its HOAI 2002
                                    ' title, which holds only if the file's edition was loaded,
                                    ' before Ctrl+S is sent.
                                    Tastatur(Path.GetFileName(Programm).Replace(".exe", ""), "Return")
                                    Tastatur("HOAI-Honorarrechner 3.0, HOAI 2002", "ctrl+s")
                                    ' Up to 100 checks 100 ms apart, about 10 seconds, waiting for
                                    ' the new write.
                                    For i As Integer = 1 To 100
                                        If File.GetLastWriteTime(Datei) > Now.AddMinutes(-1) Then Exit For
                                        Threading.Thread.Sleep(100)
                                    Next
                                Finally
                                    ' The started program is killed even when a step fails, so it
                                    ' does not outlive the test.
                                    If Not Prozess.HasExited Then Prozess.Kill()
                                End Try
                            End Using
                        End Sub)
        Assert.True(File.GetLastWriteTime(Datei) > Now.AddMinutes(-1))
        ' The same content shows that what was opened is saved unchanged.
        Assert.Equal(Inhalt, File.ReadAllText(Datei))
    End Sub

End Class
