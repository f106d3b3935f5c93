Imports HOAI30

''' <summary>
''' The start, the About dialog, the registration and the trial check.
''' </summary>
Public Class HauptfensterTests

    <Fact>
    Public Sub StartZeigtDieTafelnDer2009UndDieTafelAusDenEinstellungen()
        Dim LetzterLauf As Object = Nothing
        Dim Fenster = Hauptfenster(0, Nothing, -3, LetzterLauf)
        Assert.Equal(Today, CDate(LetzterLauf))
        Assert.Equal(18, Fenster.cbxParargraph.Items.Count)
        Assert.Equal("§ 34", Fenster.cbxParargraph.Text)
        Assert.Equal("HOAI-Honorarrechner 3.0, HOAI 2009", Fenster.Text)
        Assert.Equal("Gebäude und raumbildende Ausbauten", Fenster.txtLeistungsbild.Text)
        Assert.Equal("25.565,00 €", Fenster.txtEingangsangabe.Text)
        Assert.Equal("2.182,00 €", Fenster.txtGrundhonorar.Text)
        Assert.True(Fenster.Visible)
    End Sub

    <Fact>
    Public Sub InfoZeigtProgrammUndVersion()
        Dim Fenster = Hauptfenster()
        Assert.Contains("Info", Beantworten(Sub() Fenster.mnuInfo.PerformClick(), DialogResult.OK))
        Assert.StartsWith("Version 3.0", HOAI30.My.MyProject.Forms.frmAbout.lblVersion.Text)
    End Sub

    <Fact>
    Public Sub RegistrierungWeistEinenUngueltigenCodeAb()
        Hauptfenster()
        Dim Dialog As frmTrialversion = HOAI30.My.MyProject.Forms.frmTrialversion
        Dialog.Show()
        Dialog.txtRegCodePart1.Text = "186A0"
        Dialog.txtRegCodePart2.Text = "00000"
        Dialog.txtRegCodePart3.Text = "00000"
        Dialog.txtRegCodePart4.Text = "00000"
        Assert.Contains("Lizenzüberprüfung", Beantworten(Sub() Dialog.OK_Button.PerformClick(), DialogResult.OK))
        Assert.False(Standard.MyProtection.IsRegistered)
        Assert.Equal("", Standard.MyProtection.ActivationKey)
    End Sub

    <Fact>
    Public Sub AbgelaufeneProbezeitZeigtDieRegistrierungUndBeendetDasProgramm()
        Dim Meldungen As List(Of String) = Nothing
        Dim Fenster = Hauptfenster(31, Meldungen)
        Assert.Contains("Produktregistrierung", Meldungen)
        Assert.False(Fenster.Visible)
    End Sub

    <Fact>
    Public Sub ZurueckgestelltesSystemdatumBeendetDasProgrammUndBleibtVermerkt()
        Dim Meldungen As List(Of String) = Nothing
        Dim LetzterLauf As Object = Nothing
        Dim Fenster = Hauptfenster(0, Meldungen, 5, LetzterLauf)
        Assert.Contains("Lizenzüberprüfung", Meldungen)
        Assert.False(Fenster.Visible)
        Assert.Equal(Today.AddDays(5), CDate(LetzterLauf))
    End Sub

End Class
