Imports System.Globalization
Imports System.Reflection
Imports System.Security.Principal
Imports System.Threading
Imports HOAI30

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window as the start does, and works its controls as a user would.
''' </summary>
Public Module Programm

    ''' <summary>
    ''' Runs Aktion with the trial's first run that many days back and its last run Vorlauf days
    ''' ahead, and gives the user's own trial dates back afterwards. Returns the last run that Aktion
    ''' left stored.
    ''' </summary>
    Friend Function MitProbezeit(ByVal Tage As Integer, ByVal Aktion As Action, Optional ByVal Vorlauf As Integer = 0) As Object
        Const Pfad As String = "System_ID\Installer"
        Dim Namen() As String = {"FR_key30", "LR_key30"}
        Dim Werte() As Object
        Using Schluessel As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Pfad)
            Werte = Array.ConvertAll(Namen, Function(Name) Schluessel.GetValue(Name))
            Schluessel.SetValue(Namen(0), Today.AddDays(-Tage))
            Schluessel.SetValue(Namen(1), Today.AddDays(Vorlauf))
        End Using
        Try
            Aktion()
            Return Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Pfad).GetValue(Namen(1))
        Finally
            If Werte(0) Is Nothing Then
                Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(Pfad, False)
            Else
                Using Schluessel As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Pfad)
                    For i As Integer = 0 To 1
                        If Werte(i) IsNot Nothing Then Schluessel.SetValue(Namen(i), Werte(i))
                    Next
                End Using
            End If
        End Try
    End Function

    ''' <summary>
    ''' A fresh main window on the settings' defaults, the trial's first run that many days back:
    ''' the window before is closed unsaved, and the calculation that its closing released is
    ''' created anew, as at the program's start. Meldungen gets the titles of the messages answered,
    ''' LetzterLauf the trial's last run as the start left it (the last run given Vorlauf days ahead).
    ''' </summary>
    Friend Function Hauptfenster(Optional ByVal Probetage As Integer = 0, Optional ByRef Meldungen As List(Of String) = Nothing, Optional ByVal Vorlauf As Integer = 0, Optional ByRef LetzterLauf As Object = Nothing) As frmMain
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Thread.CurrentPrincipal = New WindowsPrincipal(WindowsIdentity.GetCurrent())
        HOAI30.My.MySettings.Default.Reset()
        Berechnungstarten()
        Dim Alt As frmMain = HOAI30.My.MyProject.Forms.frmMain
        If Alt.Visible Then Beantworten(Sub() Alt.Close(), DialogResult.No)
        Berechnungstarten()
        Standard.MyProtection.ActivationKey = ""

        ' Under the test host the program takes the host's first argument for a file to open: the
        ' two messages that follow are answered, and the name is dropped afterwards.
        Dim Fenster As frmMain = HOAI30.My.MyProject.Forms.frmMain
        Dim Titel As List(Of String) = Nothing
        LetzterLauf = MitProbezeit(Probetage, Sub() Titel = Beantworten(Sub() Fenster.Show(), DialogResult.OK), Vorlauf)
        Meldungen = Titel
        If Standard.MyHonorarberechnung IsNot Nothing Then
            Standard.MyHonorarberechnung.ShowMessages = False
            Standard.MyHonorarberechnung.UserFileName = ""
        End If
        Return Fenster
    End Function

    ''' <summary>
    ''' 2009 § 34, 500 000 €, Honorarzone III, Mindestsatz, all phases: 48 667,00 €.
    ''' </summary>
    Friend Function Gebaeude() As frmMain
        Dim Fenster = Hauptfenster()
        Fenster.cbxHonorarzone.SelectedIndex = 2
        Eingeben(Fenster.txtEingangsangabe, "500.000")
        Return Fenster
    End Function

    ''' <summary>
    ''' Creates the calculation anew that closing the main window released.
    ''' </summary>
    Private Sub Berechnungstarten()
        If Standard.MyHonorarberechnung Is Nothing Then
            Standard.MyHonorarberechnung = New Honorarberechnung(HOAI30.My.MySettings.Default.HOAIAusgabe)
        End If
    End Sub

    ''' <summary>
    ''' Answers the modal windows that come up while Aktion runs, in turn with the answers given
    ''' (the last one again for any further): a DialogResult, a file name that is typed into the
    ''' file dialog and confirmed, or what is done in the window. Returns the windows' titles.
    ''' </summary>
    Friend Function Beantworten(ByVal Aktion As Action, ByVal ParamArray Antworten() As Object) As List(Of String)
        Dim Titel As New List(Of String)
        Using Uhr As New System.Windows.Forms.Timer
            Uhr.Interval = 100
            AddHandler Uhr.Tick, Sub()
                                     For Each Fenster As Form In Application.OpenForms
                                         If Fenster.Modal Then
                                             Dim Antwort As Object = Antworten(Math.Min(Titel.Count, Antworten.Length - 1))
                                             Titel.Add(Fenster.Text)
                                             If TypeOf Antwort Is Action(Of Form) Then
                                                 DirectCast(Antwort, Action(Of Form))(Fenster)
                                             ElseIf TypeOf Antwort Is String Then
                                                 Fenster.Controls.OfType(Of ComboBox).First(Function(Feld) Not Feld.Text.Contains("*")).Text = Antwort
                                                 Fenster.Controls.OfType(Of Button).First(Function(Knopf) Knopf.Text = "Save" OrElse Knopf.Text = "Open").PerformClick()
                                             Else
                                                 Fenster.DialogResult = Antwort
                                             End If
                                             Exit For
                                         End If
                                     Next
                                 End Sub
            Uhr.Start()
            Aktion()
            For i As Integer = 1 To 5
                Application.DoEvents()
                Thread.Sleep(20)
            Next
            Uhr.Stop()
        End Using
        Return Titel
    End Function

    Private Sub Ausloesen(ByVal Steuerelement As Control, ByVal Ereignis As String)
        Steuerelement.GetType().GetMethod(Ereignis, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Steuerelement, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Types the text into the field and leaves it.
    ''' </summary>
    Friend Sub Eingeben(ByVal Feld As TextBox, ByVal Text As String)
        Feld.Text = Text
        Ausloesen(Feld, "OnValidated")
    End Sub

    Friend Sub Klicken(ByVal Steuerelement As Control)
        Ausloesen(Steuerelement, "OnClick")
    End Sub

    ''' <summary>
    ''' Types a rating into the phase grid's row.
    ''' </summary>
    Friend Sub Bewerten(ByVal Fenster As frmMain, ByVal Zeile As Integer, ByVal Wert As Double)
        With Fenster.dgvLeistungsphasen
            .CurrentCell = .Item(2, Zeile)
            .BeginEdit(True)
            .EditingControl.Text = Wert.ToString()
            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' Waits for the shown window with this title and sends it the keys.
    ''' </summary>
    Friend Sub Tastatur(ByVal Titel As String, ByVal Tasten As String)
        For i As Integer = 1 To 100
            Using Suche As Process = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name """ & Titel & """ windowfocus --sync sleep 0.5 key " & Tasten) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                Suche.WaitForExit()
                If Suche.ExitCode = 0 Then Exit Sub
            End Using
            Threading.Thread.Sleep(200)
        Next
        Throw New TimeoutException(Titel)
    End Sub

End Module
