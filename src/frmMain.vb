' Main window of the fee calculator. The constructor scales the layout by the screen DPI, adds
' nine empty grid rows, sets the help file paths and copies the user settings into the shared
' objects in Standard. Load fills the paragraph list, loads a file named on the command line and
' records the starting net fee. Shown runs the first-run and registration check, which may close
' the window. FormClosing offers to save when DataChanged is set.
Imports System.IO
Imports System.IO.Path
Imports System.Text
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FixOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsslFileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslAHOi As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslAHOh As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslRifT As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsstHIVKom As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuWebUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lph As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Leistung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents von As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents honorar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblzuschlag04 As System.Windows.Forms.Label
    Friend WithEvents lblZuschlag03 As System.Windows.Forms.Label
    Friend WithEvents lblZuschlag02 As System.Windows.Forms.Label
    Friend WithEvents lblZuschlag01 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblDifferenz04 As System.Windows.Forms.Label
    Friend WithEvents lblDifferenz03 As System.Windows.Forms.Label
    Friend WithEvents lblDifferenz02 As System.Windows.Forms.Label
    Friend WithEvents lblDifferenz01 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents mnuRegistrieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHOAI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu2009 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_alte_ausgaben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1996 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1991 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1988 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1985 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1977 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1971 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider2 As System.Windows.Forms.HelpProvider
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Sizes below are laid out for 96 DPI and multiplied by Dpi/96 before being converted to
        ' Integer; at 144 DPI a width of 455 becomes 682.5, which rounds to 682.
        Dim gx As Graphics = CreateGraphics()
        ' Other code that draws with Standard.MyRechnerForm reads this factor, so it is stored on
        ' the shared object.
        Standard.MyRechnerForm.DarstellungsFaktor = gx.DpiX / 96
        Me.Width = 455 * gx.DpiY / 96
        Me.dgvLeistungsphasen.RowTemplate.Height = 17 * gx.DpiY / 96
        ' Columns are addressed by index, so these widths depend on the designer's column order.
        Me.dgvLeistungsphasen.Columns(0).Width = 25 * gx.DpiX / 96
        Me.dgvLeistungsphasen.Columns(1).Width = 159 * gx.DpiX / 96
        Me.dgvLeistungsphasen.Columns(2).Width = 35 * gx.DpiX / 96
        Me.dgvLeistungsphasen.Columns(3).Width = 30 * gx.DpiX / 96
        Me.dgvLeistungsphasen.Columns(4).Width = 30 * gx.DpiX / 96
        Me.dgvLeistungsphasen.Columns(5).Width = 134 * gx.DpiX / 96
        Me.StatusStrip1.Height = 22 * gx.DpiX / 96

        Me.StatusStrip1.Items(0).Width = 165 * gx.DpiY / 96
        Me.StatusStrip1.Items(1).Width = 70 * gx.DpiY / 96
        Me.StatusStrip1.Items(2).Width = 70 * gx.DpiY / 96
        Me.StatusStrip1.Items(3).Width = 70 * gx.DpiY / 96
        Me.StatusStrip1.Items(4).Width = 70 * gx.DpiY / 96
        Me.SplitContainer1.Width = 634 * gx.DpiY / 96
        Me.SplitContainer1.SplitterDistance = 450 * gx.DpiY / 96
        Me.SplitContainer1.SplitterWidth = 1 * gx.DpiY / 96
        ' Only the first panel is visible at start.
        Me.SplitContainer1.Panel2Collapsed = True

        ' Short loop from 0 to 8 adds nine empty rows.
        For i As Short = 0 To 8
            Me.dgvLeistungsphasen.Rows.Add()
        Next

        ' These paths are set again in frmMain_Load, which also tries the "Program Files"
        ' spelling.
        Me.HelpProvider1.HelpNamespace = Application.StartupPath + "\hoai30.chm"
        Me.HelpProvider2.HelpNamespace = Application.StartupPath + "\hoaidigital.chm"

        ' WithForms keeps its default True here, so the form visibility flags are loaded as well.
        LoadSettings()

    End Sub

    ''' <summary>
    ''' Copies My.Settings into Standard.MyHonorarberechnung. Page borders are fixed at 80 and 50
    ''' and ShowMessages is always True. With WithForms = False the settings for the form are left
    ''' unchanged.
    ''' </summary>
    Private Sub LoadSettings(Optional ByVal WithForms As Boolean = True)
        With Standard.MyHonorarberechnung
            .AllowAHO = My.Settings.AllowAHO
            .AusgabeGewaehlt = My.Settings.HOAIAusgabe
            .TafelCurrent = My.Settings.HOAITafel
            .Nebenkostensatz = My.Settings.Nebenkostensatz
            .Mehrwertsteuersatz = My.Settings.Mehrwertsteuersatz

            .PageBorderLeft = 80
            .PageBorderTop = 50
            .InterPolAufNull = My.Settings.InterPolAufNull
            .EuroStattDM = My.Settings.EuroStattDM
            .PrintRechenweg = My.Settings.PrintRW
            .ShowMessages = True
        End With

        If WithForms Then
            With Standard.MyRechnerForm
                .ShowFrameSummery = My.Settings.ShowFrameSummery

                ' Items 0 to 5 are each tied to one setting, so RechnerTeilformen needs at least
                ' six entries or Item throws.
                .RechnerTeilformen.Item(0).Eingeblendet = My.Settings.ShowFrmHonorartafel
                .RechnerTeilformen.Item(1).Eingeblendet = My.Settings.ShowFrmGrundhonorar
                .RechnerTeilformen.Item(2).Eingeblendet = My.Settings.ShowFrmLeistungsphasen
                .RechnerTeilformen.Item(3).Eingeblendet = My.Settings.ShowFrmAbminderungen
                .RechnerTeilformen.Item(4).Eingeblendet = My.Settings.ShowFrmSonstiges
                .RechnerTeilformen.Item(5).Eingeblendet = My.Settings.ShowFrmGesamthonorar
            End With
        End If

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim myLongPath As String

        ' The list is rebuilt in the order of Honorartafeln, so a list index equals a table index.
        cbxParargraph.Items.Clear()

        For Each myTafel As HoaiLib.Honorartafel In Standard.MyHonorarberechnung.Honorartafeln

            cbxParargraph.Items.Add(myTafel.Paragraph)
        Next

        ' TafelCurrent comes from the settings and must be a valid index into the list filled
        ' above.
        cbxParargraph.SelectedIndex = Standard.MyHonorarberechnung.TafelCurrent

        cbxhonorarsatz.SelectedIndex = 0

        ' A non-empty command line means a file was passed. Only the first argument is used.
        If Command() <> "" Then

            With Standard.MyHonorarberechnung

                MsgBox(My.Application.CommandLineArgs(0))

                Dim sb As New StringBuilder(256)
                Dim res As Integer
                Dim cchBuffer As Integer = 256
                ' A nonzero result is taken as success and the buffer's text is used. Zero falls
                ' back to the raw argument.
                res = Standard.GetLongPathName(My.Application.CommandLineArgs(0), sb, cchBuffer)


                If res <> 0 Then
                    .UserFileName = sb.ToString
                Else
                    .UserFileName = My.Application.CommandLineArgs(0)
                End If

                ' Quotes are removed only after the path lookup, so a quoted argument usually
                ' reaches the fallback branch first.
                .UserFileName = .UserFileName.Replace("""", "")

                ' LoadingInProgress stays True through the load and the redraw and is reset
                ' afterwards.
                .LoadingInProgress = True

                .LoadFromFile(True)


                ' The current table is taken from the TafelCurrent that the loaded file set,
                ' before the form is redrawn.
                Standard.MyHonorartafel = .Honorartafeln(Standard.MyHonorarberechnung.TafelCurrent)
                Standard.MyRechnerForm.ReDraw(True)
                .LoadingInProgress = False

            End With

        End If


        ' Recorded after any file load, so the starting value is the loaded file's net fee, or the
        ' default one when no file was given.
        Standard.MyHonorarberechnung.BarometerStartWert = Standard.MyHonorarberechnung.Nettohonorar

        ' If the path with "Programme" replaced by "Program Files" exists, that path is used. For
        ' example, "C:\Programme\X\hoai30.chm" becomes "C:\Program Files\X\hoai30.chm". Replace is
        ' case-sensitive and changes every occurrence.
        myLongPath = Application.StartupPath + "\hoai30.chm"
        If File.Exists(myLongPath.Replace("Programme", "Program Files")) Then
            myLongPath = myLongPath.Replace("Programme", "Program Files")
        End If
        Me.HelpProvider1.HelpNamespace = myLongPath


        myLongPath = Application.StartupPath + "\hoaidigital.chm"
        If File.Exists(myLongPath.Replace("Programme", "Program Files")) Then
            myLongPath = myLongPath.Replace("Programme", "Program Files")
        End If
        Me.HelpProvider2.HelpNamespace = myLongPath


        Standard.MyRechnerForm.ReDraw(False)

        ' Ist nötig, damit die Angemeldeten Benutzer nicht bei der ersten Anmeldung
        ' bereits einen Alarm erhalten
        Standard.MyHonorarberechnung.DataChanged = False

    End Sub

    ''' <summary>
    ''' If the per-user key is missing, it is created with today as both first and last run, and the
    ''' registration check is not run on that start.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When the form is shown.

        Dim myHKey As String = "System_ID\Installer"
        ' Opened writable because the last-run date is updated on every start that passes the check.
        Dim myProgKey As RegistryKey = Registry.CurrentUser.OpenSubKey(myHKey, True)

        If myProgKey Is Nothing Then

            Dim myNewProgKey As RegistryKey = Registry.CurrentUser.CreateSubKey(myHKey)

            myNewProgKey.SetValue("FR_key30", Today)    'Firstrun
            myNewProgKey.SetValue("LR_key30", Today)    'Lastrun

        Else

            ' GetValue returns Nothing for a missing value, and VB compares Nothing equal to "",
            ' so a missing first-run entry is also filled in.
            If myProgKey.GetValue("FR_key30") = "" Then

                myProgKey.SetValue("FR_key30", Today)    'Firstrun

            End If

            ' Dates were written with SetValue as text and are read back with CDate, which parses
            ' them using the current culture.
            Standard.MyProtection.FirstRun = CDate(myProgKey.GetValue("FR_key30"))
            Standard.MyProtection.LastRun = CDate(myProgKey.GetValue("LR_key30"))


            Try

                ' The activation key is read from the machine-wide hive, read-only. If the key is
                ' missing, ActivationKey keeps its previous value. An exception only shows a
                ' message, and the check below still runs.
                Dim myProg2Key As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\MelraRo\HOAI-Honorarrechner 3.0")

                If myProg2Key IsNot Nothing Then

                    Standard.MyProtection.ActivationKey = myProg2Key.GetValue("RegKey")
                    myProg2Key.Close()

                End If

            Catch ex As Exception

                MsgBox("Fehler bei Lizenzüberprüfung")

            End Try


            ' Close during Shown raises FormClosing before Exit Sub. The last-run date is then not
            ' updated.
            If Standard.MyProtection.PassRegistration = False Then

                Me.Close()
                Exit Sub

            End If

            ' The last-run date is written only after the registration check passes.
            myProgKey.SetValue("LR_key30", Today)    'Lastrun
            myProgKey.Close()

        End If

        ' Cleared again so that nothing done while starting up counts as an unsaved change when
        ' the window closes.
        Standard.MyHonorarberechnung.DataChanged = False

    End Sub

    ''' <summary>
    ''' The user is asked only when DataChanged is set. Cancel keeps the window open. No closes
    ''' without saving. Yes saves, and if the save dialog is cancelled (SaveToFileCanceld), closing
    ''' stops too.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim result As MsgBoxResult

        If Standard.MyHonorarberechnung.DataChanged Then

            result = MsgBox("Möchten Sie die Änderungen speichern?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "HOAI-Honorarrechner")

            Select Case result

                Case MsgBoxResult.Cancel
                    e.Cancel = True

                Case MsgBoxResult.Yes

                    ' Layout stays suspended through the save and the redraw and resumes in both
                    ' outcomes.
                    Me.SuspendLayout()

                    Standard.MyHonorarberechnung.SaveToFile(False)

                    If Standard.MyHonorarberechnung.SaveToFileCanceld Then

                        e.Cancel = True

                    End If

                    Standard.MyRechnerForm.ReDraw(False)
                    Me.ResumeLayout()

                Case MsgBoxResult.No

            End Select

        End If

    End Sub


End Class
