Imports System.IO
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
        ' Amounts read in German format because Hauptfenster switches the thread culture to de-DE.
        Assert.Equal("25.565,00 €", Fenster.txtEingangsangabe.Text)
        Assert.Equal("2.182,00 €", Fenster.txtGrundhonorar.Text)
        Assert.True(Fenster.Visible)
    End Sub

    ''' <summary>
    ''' The program itself on its first start, ended with Datei › Beenden: every setting is stored
    ''' with its value, also those it never set (stored empty, the view's text setting fails the
    ''' next start once a crash has ended a run before the window's closing set it).
    ''' </summary>
    <Fact>
    Public Sub BeendenSpeichertJedeEinstellungMitIhremWert()
        Dim Ordner As String = Path.Combine(Path.GetTempPath(), "HOAI30-Einstellungen")
        If Directory.Exists(Ordner) Then Directory.Delete(Ordner, True)
        Dim Start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HOAI30.exe") & """") With {.UseShellExecute = False}
        Start.EnvironmentVariables("XDG_DATA_HOME") = Ordner
        ' The in-process window is closed first so that only the child's window matches the title
        ' that Tastatur looks for.
        Dim Fenster = Hauptfenster()
        Beantworten(Sub() Fenster.Close(), DialogResult.No)
        ' A first run of today keeps the child process inside the trial, so its start goes on to
        ' the main window.
        MitProbezeit(0, Sub()
                            Using Prozess As Process = Process.Start(Start)
                                Try
                                    Tastatur("HOAI-Honorarrechner 3.0", "alt+d sleep 0.5 key b")
                                    ' The child gets 20 seconds to end after Datei › Beenden;
                                    ' whatever happens, Finally kills it if it is still running.
                                    Assert.True(Prozess.WaitForExit(20000))
                                Finally
                                    If Not Prozess.HasExited Then Prozess.Kill()
                                End Try
                            End Using
                        End Sub)
        ' Single() fails the test unless exactly one user.config was written anywhere under the
        ' folder.
        Dim Werte = XDocument.Load(Directory.GetFiles(Ordner, "user.config", SearchOption.AllDirectories).Single()).Descendants("value")
        ' Values made only of blanks count as unset, so all 17 settings must hold real text.
        Assert.Equal(17, Werte.Count(Function(Wert) Wert.Value.Trim() <> ""))
    End Sub

    <Fact>
    Public Sub InfoZeigtProgrammUndVersion()
        Dim Fenster = Hauptfenster()
        ' Beantworten returns the titles of the modal windows it answered; the dialog is closed
        ' with OK.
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
        ' After the code is turned down, the program stays unregistered and the key stays as empty
        ' as Hauptfenster left it.
        Assert.False(Standard.MyProtection.IsRegistered)
        Assert.Equal("", Standard.MyProtection.ActivationKey)
    End Sub

    <Fact>
    Public Sub AbgelaufeneProbezeitZeigtDieRegistrierungUndBeendetDasProgramm()
        Dim Meldungen As List(Of String) = Nothing
        ' A first run 31 days back; Meldungen gets the titles of the messages the start raised.
        Dim Fenster = Hauptfenster(31, Meldungen)
        Assert.Contains("Produktregistrierung", Meldungen)
        Assert.False(Fenster.Visible)
    End Sub

    <Fact>
    Public Sub ZurueckgestelltesSystemdatumBeendetDasProgrammUndBleibtVermerkt()
        Dim Meldungen As List(Of String) = Nothing
        Dim LetzterLauf As Object = Nothing
        ' A stored last run five days ahead makes today look earlier than the last run, and the
        ' start must leave that value unchanged.
        Dim Fenster = Hauptfenster(0, Meldungen, 5, LetzterLauf)
        Assert.Contains("Lizenzüberprüfung", Meldungen)
        Assert.False(Fenster.Visible)
        Assert.Equal(Today.AddDays(5), CDate(LetzterLauf))
    End Sub

End Class
