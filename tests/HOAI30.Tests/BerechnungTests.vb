Imports HOAI30

''' <summary>
''' The fee calculation through the main window's controls; figures worked out by hand from the
''' HOAI 2009 § 34 rows 500 000 € (Zone III 48 667 / 61 464) and 1 000 000 € (87 112 / 109 650).
''' </summary>
Public Class BerechnungTests

    <Fact>
    Public Sub TafelwahlSetztZonenPhasenUndEingangswert()
        Dim Fenster = Hauptfenster()
        ' Choosing the second table refills the window: the input becomes an area of 0,50 ha,
        ' there are five zones, row 5 (phase 6) has no text, and there is no second Leistungsbild.
        Fenster.cbxParargraph.SelectedIndex = 1
        Assert.Equal("Bebauungsplan", Fenster.txtLeistungsbild.Text)
        Assert.Equal("Fläche", Fenster.lblEingangswert.Text)
        Assert.Equal("0,50 ha", Fenster.txtEingangsangabe.Text)
        Assert.Equal(5, Fenster.cbxHonorarzone.Items.Count)
        Assert.Equal("Zone I", Fenster.cbxHonorarzone.Text)
        Assert.Equal("Klären der Aufgabenstellung und Ermitteln des Leistungsumfangs", Fenster.dgvLeistungsphasen(1, 0).Value)
        Assert.Equal("", Fenster.dgvLeistungsphasen(1, 5).Value)
        Assert.False(Fenster.optLeistungsbildSub1.Visible)
    End Sub

    <Fact>
    Public Sub GrundhonorarAusZoneSatzUndZwischenDenTafelzeilen()
        ' 48 667 is the Zone III minimum of the 500 000 € row.
        Dim Fenster = Gebaeude()
        Assert.Equal("48.667,00 €", Fenster.txtGrundhonorar.Text)
        ' Index 3 lies halfway between minimum and maximum: 48 667 + (61 464 − 48 667) / 2 = 55
        ' 065,50.
        Fenster.cbxhonorarsatz.SelectedIndex = 3
        Assert.Equal("55.065,50 €", Fenster.txtGrundhonorar.Text)
        ' Index 7 takes the percentage typed into txtHonorarsatz: 25 % of the span 12 797 gives 48
        ' 667 + 3 199,25 = 51 866,25.
        Fenster.cbxhonorarsatz.SelectedIndex = 7
        Eingeben(Fenster.txtHonorarsatz, "25")
        Assert.Equal("51.866,25 €", Fenster.txtGrundhonorar.Text)
        ' Back at the minimum, 750 000 € lies halfway between the rows 500 000 and 1 000 000: 48
        ' 667 + (87 112 − 48 667) / 2 = 67 889,50.
        Fenster.cbxhonorarsatz.SelectedIndex = 0
        Eingeben(Fenster.txtEingangsangabe, "750.000")
        Assert.Equal("67.889,50 €", Fenster.txtGrundhonorar.Text)
    End Sub

    <Fact>
    Public Sub LeistungsphasenMitZweitemLeistungsbildUndEigenerBewertung()
        Dim Fenster = Gebaeude()
        ' § 34 has a second Leistungsbild, whose phase 3 weighs 14 instead of 11.
        Assert.True(Fenster.optLeistungsbildSub2.Visible)
        Assert.Equal("Raumbildende Ausbauten", Fenster.optLeistungsbildSub2.Text)
        Fenster.optLeistungsbildSub2.Checked = True
        Assert.Equal(14.0, Fenster.dgvLeistungsphasen(2, 2).Value)
        ' Rating phase 1 at 1 instead of its 3 lowers the total to 98: 48 667 × 98 % = 47 693,66,
        ' and phase 1 alone earns 48 667 × 1 % = 486,67.
        Bewerten(Fenster, 0, 1)
        Assert.Equal("98,0", Fenster.txtGesamtbewertung.Text)
        Assert.Equal("47.693,66 €", Fenster.txtGrundhonorarBewertet.Text)
        Assert.Equal("486,67 €", Fenster.dgvLeistungsphasen(5, 0).Value)
        ' Going back to the first Leistungsbild restores its weights and drops the own rating, so
        ' the total is 100 again.
        Fenster.optLeistungsbildSub1.Checked = True
        Assert.Equal(11.0, Fenster.dgvLeistungsphasen(2, 2).Value)
        Assert.Equal("100,0", Fenster.txtGesamtbewertung.Text)
    End Sub

    <Fact>
    Public Sub UmbauzuschlagUndWiederholungsminderung()
        Dim Fenster = Gebaeude()
        ' A 20 % surcharge on 48 667 € is 9 733,40 €.
        Fenster.chkUmbauten.Checked = True
        Assert.Equal("20,00 %", Fenster.txtUmbauSatz.Text)
        Assert.Equal("9.733,40 €", Fenster.txtUmbauHonorar.Text)
        Fenster.chkWiederholungen.Checked = True
        Assert.Equal("-50,00 %", Fenster.txtWiederholungSatz.Text)
        Eingeben(Fenster.txtUmbauSatz, "30")
        ' Repeats reduce only phases 1 to 7 (66 v.H.): 48 667 € x (100 % + 30 % - 66 % x 50 %).
        Assert.Equal("47.206,99 €", Fenster.txtGrundhonorarGemindert.Text)
        ' Part 3 shows the surcharge and the reduction together: 30 % − 66 % × 50 % = −3 % of 48
        ' 667 = −1 460,01.
        Assert.Equal("-1.460,01 €", Standard.MyRechnerForm.RechnerTeilformen(3).Ergebnistext)
        Fenster.chkUmbauten.Checked = False
        ' At index 3 and 275 000 € the Grundhonorar is 34 937,50. The reduction is 34 937,50 × 66
        ' % × 50 % = 11 529,375, shown rounded to 11 529,38.
        Fenster.cbxhonorarsatz.SelectedIndex = 3
        Eingeben(Fenster.txtEingangsangabe, "275.000")
        Assert.Equal("34.937,50 €", Fenster.txtGrundhonorar.Text)
        Assert.Equal("-11.529,38 €", Fenster.txtWiederholungHonorar.Text)
        ' Row 7 is phase 8, outside phases 1 to 7, so its rating leaves the reduction as it was.
        Bewerten(Fenster, 7, 30)
        Assert.Equal("-11.529,38 €", Fenster.txtWiederholungHonorar.Text)
        ' Phase 1 at 1 instead of 3 leaves 64 v.H. in phases 1 to 7: 34 937,50 × 64 % × 50 % = 11
        ' 180,00.
        Bewerten(Fenster, 0, 1)
        Assert.Equal("-11.180,00 €", Fenster.txtWiederholungHonorar.Text)
        ' Flächenplanung knows neither.
        Fenster.cbxParargraph.SelectedIndex = 0
        Fenster.chkWiederholungen.Checked = True
        Assert.Equal("0,00 %", Fenster.txtWiederholungSatz.Text)
    End Sub

    <Fact>
    Public Sub NebenkostenAufHonorarOderMitBesonderenLeistungen()
        Dim Fenster = Gebaeude()
        Eingeben(Fenster.txtBesondereLeistungen, "1.000")
        Assert.Equal("49.667,00 €", Fenster.txtZwischensumme.Text)
        Assert.Equal("2.433,35 €", Fenster.txtNebenkosten.Text)
        Assert.Equal("Nebenkosten auf : 48.667,00 €", Fenster.lblNebenkosten.Text)
        Fenster.chkBesondereLeistungenNebenkostenwirksam.Checked = True
        Assert.Equal("2.483,35 €", Fenster.txtNebenkosten.Text)
        Assert.Equal("Nebenkosten auf : 49.667,00 €", Fenster.lblNebenkosten.Text)
        Eingeben(Fenster.txtNebenkostensatz, "10")
        Assert.Equal("4.966,70 €", Fenster.txtNebenkosten.Text)
    End Sub

    <Fact>
    Public Sub GesamthonorarMitMehrwertsteuer()
        Dim Fenster = Gebaeude()
        Assert.Equal("51.100,35 €", Fenster.txtNettohonorar.Text)
        Assert.Equal("9.709,07 €", Fenster.txtMehrwertsteuer.Text)
        Assert.Equal("60.809,42 €", Fenster.txtBruttohonorar.Text)
        Eingeben(Fenster.txtMehrwertsteuersatz, "7")
        Assert.Equal("54.677,37 €", Fenster.txtBruttohonorar.Text)
        Assert.Equal("netto : 51.100,35 €", Standard.MyRechnerForm.RechnerTeilformen(5).Ergebnistext)
    End Sub

    <Fact>
    Public Sub BarometerZeigtDieAenderungSeitDemStartwert()
        Dim Fenster = Gebaeude()
        ' The barometer sits in the second panel of SplitContainer1. The toolbar button shows it,
        ' and the menu item at the end hides it again.
        Fenster.tsbBarometer.PerformClick()
        Assert.False(Fenster.SplitContainer1.Panel2Collapsed)
        Assert.Equal("0,81 €", Fenster.lblDifferenz01.Text)
        Assert.Equal("80,73 €", Fenster.lblDifferenz03.Text)
        Fenster.chkWiederholungen.Checked = True
        Assert.Equal("54,09 €", Fenster.lblDifferenz03.Text)
        ' Reset takes the current fee as the new starting value, so the difference becomes zero. A
        ' smaller input then gives a negative difference shown in red.
        Fenster.cmdReset.PerformClick()
        Assert.Equal("0,00 €", Fenster.txtBarometer.Text)
        Eingeben(Fenster.txtEingangsangabe, "400.000")
        Assert.StartsWith("-", Fenster.txtBarometer.Text)
        Assert.Equal(Drawing.Color.Red, Fenster.txtBarometer.ForeColor)
        Fenster.BarometerToolStripMenuItem.PerformClick()
        Assert.True(Fenster.SplitContainer1.Panel2Collapsed)
    End Sub

    <Fact>
    Public Sub AuflagenwechselAufDieTafelnVon2002Und1996InDMUndEuro()
        Dim Fenster = Hauptfenster()
        ' HOAI 2002 has 19 tables and opens on § 16.
        Fenster.mnu2002.PerformClick()
        Assert.Equal("HOAI-Honorarrechner 3.0, HOAI 2002", Fenster.Text)
        Assert.Equal(19, Fenster.cbxParargraph.Items.Count)
        Assert.Equal("§ 16", Fenster.cbxParargraph.Text)
        Assert.Equal("1.984,00 €", Fenster.txtGrundhonorar.Text)
        Fenster.mnu2009.PerformClick()
        ' The 1996 edition works in DM at 1,95583: 25 565 € gives 50 000,79 DM, and 1 984 € gives
        ' 3 880,37 DM.
        Fenster.mnu1996.PerformClick()
        Assert.Equal("HOAI-Honorarrechner 3.0, HOAI 1996", Fenster.Text)
        Assert.Equal("50.000,79 DM", Fenster.txtEingangsangabe.Text)
        Assert.Equal("3.880,37 DM", Fenster.txtGrundhonorar.Text)
        ' The table is chosen away and back so that it is shown again with the flag set. It then
        ' gives the same euro figures as HOAI 2002.
        Standard.MyHonorarberechnung.EuroStattDM = True
        Fenster.cbxParargraph.SelectedIndex = 1
        Fenster.cbxParargraph.SelectedIndex = 0
        Assert.Equal("25.565,00 €", Fenster.txtEingangsangabe.Text)
        Assert.Equal("1.984,00 €", Fenster.txtGrundhonorar.Text)
        Fenster.mnu1991.PerformClick()
        Assert.Equal("1.889,53 €", Fenster.txtGrundhonorar.Text)
    End Sub

    <Fact>
    Public Sub UnterDerTafelNachDenOptionenInterpoliertOderExtrapoliert()
        Dim Fenster = Hauptfenster()
        ' 10 000 € lies below the table's first row. The default method gives 853,51 €, and
        ' optInterPol1 gives 862,40 €.
        Eingeben(Fenster.txtEingangsangabe, "10.000")
        Assert.Equal("853,51 €", Fenster.txtGrundhonorar.Text)
        Dim Optionen As frmOptions = HOAI30.My.MyProject.Forms.frmOptions
        Optionen.Show()
        Application.DoEvents()
        Optionen.optInterPol1.Checked = True
        Optionen.txtNebenkostensatz.Text = "7,00 %"
        Optionen.OK_Button.PerformClick()
        ' ReDraw(False) computes the window again with the new option. The OK has also stored 7 %
        ' in the settings as 0,07.
        Standard.MyRechnerForm.ReDraw(False)
        Assert.Equal("862,40 €", Fenster.txtGrundhonorar.Text)
        Assert.Equal(0.07, HOAI30.My.MySettings.Default.Nebenkostensatz, 6)
    End Sub

    <Fact>
    Public Sub UeberDerTafelNurMitLinearerFortschreibung()
        Dim Fenster = Hauptfenster()
        ' 30 000 000 € lies above the table, so there is no fee until linear extrapolation is
        ' chosen. It is the only one of the two menu items enabled here.
        Eingeben(Fenster.txtEingangsangabe, "30.000.000")
        Assert.Equal("0,00 €", Fenster.txtGrundhonorar.Text)
        Assert.True(Fenster.mnuLineareExtrapolation.Enabled)
        Assert.False(Fenster.mnuRifT.Enabled)
        Fenster.mnuLineareExtrapolation.PerformClick()
        Assert.True(Fenster.mnuLineareExtrapolation.Checked)
        Assert.Equal("1.712.266,21 €", Fenster.txtGrundhonorar.Text)
    End Sub

    <Fact>
    Public Sub KompaktErweitertUndEinTeilMitZusammenfassung()
        Dim Fenster = Hauptfenster()
        ' Kompakt shrinks the Leistungsphasen group to 20 pixels and shows the net total of the
        ' starting calculation: 2 182 € + 5 % = 2 291,10 €.
        Fenster.KompaktToolStripMenuItem.PerformClick()
        Assert.Equal(20, Fenster.gbxLeistungsphasen.Height)
        Assert.True(Fenster.lblGesamthonorar.Visible)
        Assert.Equal("netto : 2.291,10 €", Fenster.lblGesamthonorar.Text)
        Fenster.ErweitertToolStripMenuItem.PerformClick()
        Assert.Equal(230, Fenster.gbxLeistungsphasen.Height)
        ' Clicking the picture switches only the Grundhonorar group between 20 and 85 pixels. When
        ' shrunk, its label sums up zone, rate and fee.
        Klicken(Fenster.picGrundhonorar)
        Assert.Equal(20, Fenster.gbxGrundhonorar.Height)
        Assert.Equal("HZ: Zone I; Satz: 0,00 %; Honorar = 2.182,00 €", Fenster.lblGrundhonorar.Text)
        Klicken(Fenster.picGrundhonorar)
        Assert.Equal(85, Fenster.gbxGrundhonorar.Height)
    End Sub

End Class
