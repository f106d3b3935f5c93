''' <summary>
''' Shows the saved settings and the live calculation options in checkboxes, two rate text boxes and
''' two linked combo boxes, and writes them back only when OK is pressed. The edition combo drives
''' the table combo: changing the edition clears and refills the table list and selects its first
''' entry, so the saved table has to be applied after the edition. frmOptReDraw runs at construction
''' and again on every activation, and each run reloads the controls from the stored values. Rates
''' are stored as fractions and shown as percentages, and the key handlers limit typing to digits
''' and a single comma.
''' </summary>
Public Class frmOptions

	Public Sub New()
		InitializeComponent()
		' frmOptReDraw chooses the saved edition, which fills the table list of that edition, and
		' then selects the saved table by its index in this list.
		LoadTafeln()
		frmOptReDraw()
	End Sub
    ''' <summary>
    ''' Appends to cbxHOAITafel without clearing it, so callers clear the list before calling again.
    ''' It lists the tables of the edition chosen in cbxHOAIAusgabe: 2009 (the first entry) has 18
    ''' tables and every other edition 19. Settings store a table only as its position here, so
    ''' reordering these entries changes which table a saved index means.
    ''' </summary>
    Public Sub LoadTafeln()
        With Me
            ' If no edition is selected yet (index -1), Case Else applies and the 19-entry list is
            ' loaded.
            Select Case .cbxHOAIAusgabe.SelectedIndex
                Case 0
                    .cbxHOAITafel.Items.Add("§ 20")
                    .cbxHOAITafel.Items.Add("§ 21")
                    .cbxHOAITafel.Items.Add("§ 28")
                    .cbxHOAITafel.Items.Add("§ 29")
                    .cbxHOAITafel.Items.Add("§ 30")
                    .cbxHOAITafel.Items.Add("§ 31")
                    .cbxHOAITafel.Items.Add("§ 34")
                    .cbxHOAITafel.Items.Add("§ 39")
                    .cbxHOAITafel.Items.Add("§ 43")
                    .cbxHOAITafel.Items.Add("§ 47")
                    .cbxHOAITafel.Items.Add("§ 50")
                    .cbxHOAITafel.Items.Add("§ 54")
                    .cbxHOAITafel.Items.Add("Anlage 1.1.2")
                    .cbxHOAITafel.Items.Add("Anlage 1.2.2")
                    .cbxHOAITafel.Items.Add("Anlage 1.3.3")
                    .cbxHOAITafel.Items.Add("Anlage 1.3.6")
                    .cbxHOAITafel.Items.Add("Anlage 1.4.3")
                    .cbxHOAITafel.Items.Add("Anlage 1.5.8")
                Case Else
                    .cbxHOAITafel.Items.Add("§ 16")
                    .cbxHOAITafel.Items.Add("§ 17")
                    .cbxHOAITafel.Items.Add("§ 34")
                    .cbxHOAITafel.Items.Add("§ 38")
                    .cbxHOAITafel.Items.Add("§ 41")
                    .cbxHOAITafel.Items.Add("§ 45b")
                    .cbxHOAITafel.Items.Add("§ 46a")
                    .cbxHOAITafel.Items.Add("§ 47a")
                    .cbxHOAITafel.Items.Add("§ 48b")
                    .cbxHOAITafel.Items.Add("§ 49d")
                    .cbxHOAITafel.Items.Add("§ 56(1)")
                    .cbxHOAITafel.Items.Add("§ 56(2)")
                    .cbxHOAITafel.Items.Add("§ 65")
                    .cbxHOAITafel.Items.Add("§ 74")
                    .cbxHOAITafel.Items.Add("§ 78")
                    .cbxHOAITafel.Items.Add("§ 83")
                    .cbxHOAITafel.Items.Add("§ 89")
                    .cbxHOAITafel.Items.Add("§ 94")
                    .cbxHOAITafel.Items.Add("§ 99")
            End Select

        End With
    End Sub
	''' <summary>
	''' Copies settings and calculation state into the controls. Anything changed on the form but
	''' not yet confirmed with OK is overwritten each time this runs.
	''' </summary>
	Public Sub frmOptReDraw()
		With Me
			.chkShowFrameSummery.Checked = My.Settings.ShowFrameSummery

			.chkShowCurrentFrames.Checked = My.Settings.ShowCurrentFrames
			.chkShowFrmHonorartafel.Checked = My.Settings.ShowFrmHonorartafel
			.chkShowFrmGrundhonorar.Checked = My.Settings.ShowFrmGrundhonorar
			.chkShowFrmLeistungsphasen.Checked = My.Settings.ShowFrmLeistungsphasen
			.chkShowFrmAbinderungen.Checked = My.Settings.ShowFrmAbminderungen
			.chkShowFrmSonstiges.Checked = My.Settings.ShowFrmSonstiges
            .chkShowFrmGesamthonorar.Checked = My.Settings.ShowFrmGesamthonorar

            ' The "%" in the format multiplies by 100, so a stored rate of 0.19 appears as 19.00
            ' %, with the culture's separators.
            .txtNebenkostensatz.Text = Format(My.Settings.Nebenkostensatz, "#,##0.00 %")
            .txtMehrwertsteuersatz.Text = Format(My.Settings.Mehrwertsteuersatz, "#,##0.00 %")
			' The combo lists the editions from the newest, so 2009 is the first item. Each
			' assignment fires cbxHOAIAusgabe_SelectedIndexChanged, which reloads the table list
			' and selects its first entry.
			Select Case My.Settings.HOAIAusgabe
				Case enumAusgabe.HOAI2009
					.cbxHOAIAusgabe.SelectedIndex = 0
				Case enumAusgabe.HOAI2002
					.cbxHOAIAusgabe.SelectedIndex = 1
				Case enumAusgabe.HOAI1996
					.cbxHOAIAusgabe.SelectedIndex = 2
				Case enumAusgabe.HOAI1991
					.cbxHOAIAusgabe.SelectedIndex = 3
				Case enumAusgabe.HOAI1988
					.cbxHOAIAusgabe.SelectedIndex = 4
				Case enumAusgabe.HOAI1985
					.cbxHOAIAusgabe.SelectedIndex = 5
				Case enumAusgabe.HOAI1977
					.cbxHOAIAusgabe.SelectedIndex = 6
				Case enumAusgabe.HOAI1971
					.cbxHOAIAusgabe.SelectedIndex = 7
			End Select

			' This has to follow the edition block, because the edition change resets the table to
			' index 0. A saved index past the end of the current list, such as 18 against the
			' 18-entry 2009 list (0 to 17), makes the ComboBox throw ArgumentOutOfRangeException.
			.cbxHOAITafel.SelectedIndex = My.Settings.HOAITafel
            ' These two options come from the live MyHonorarberechnung object rather than from
            ' settings, although OK writes both places.
            .optInterPol2.Checked = MyHonorarberechnung.InterPolAufNull
            .chkEuroStattDM.Checked = MyHonorarberechnung.EuroStattDM
			.chkPrintRechenweg.Checked = My.Settings.PrintRW
		End With
	End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        With Me
            .DialogResult = Windows.Forms.DialogResult.OK
            ' The summary flag takes effect on the running calculator form at once, as well as
            ' being saved below.
            MyRechnerForm.ShowFrameSummery = .chkShowFrameSummery.Checked
            MyHonorarberechnung.EuroStattDM = .chkEuroStattDM.Checked
            My.Settings.EuroStattDM = .chkEuroStattDM.Checked
            MyHonorarberechnung.InterPolAufNull = .optInterPol2.Checked
            My.Settings.PrintRW = .chkPrintRechenweg.Checked
            MyHonorarberechnung.PrintRechenweg = My.Settings.PrintRW
            My.Settings.ShowFrameSummery = .chkShowFrameSummery.Checked

            My.Settings.ShowCurrentFrames = .chkShowCurrentFrames.Checked
            ' While ShowCurrentFrames is checked, the six per-frame boxes are disabled and their
            ' saved values are left unchanged.
            If Not My.Settings.ShowCurrentFrames Then
                My.Settings.ShowFrmHonorartafel = .chkShowFrmHonorartafel.Checked
                My.Settings.ShowFrmGrundhonorar = .chkShowFrmGrundhonorar.Checked
                My.Settings.ShowFrmLeistungsphasen = .chkShowFrmLeistungsphasen.Checked
                My.Settings.ShowFrmAbminderungen = .chkShowFrmAbinderungen.Checked
                My.Settings.ShowFrmSonstiges = .chkShowFrmSonstiges.Checked
                My.Settings.ShowFrmGesamthonorar = .chkShowFrmGesamthonorar.Checked
            End If
            ' The box holds a percentage, so a typed 19 is stored as 0.19. This matches the
            ' multiplication by 100 when frmOptReDraw displays it.
            My.Settings.Nebenkostensatz = GetValFromString(txtNebenkostensatz.Text) / 100.0#
            My.Settings.Mehrwertsteuersatz = GetValFromString(txtMehrwertsteuersatz.Text) / 100.0#

            Select Case cbxHOAIAusgabe.SelectedIndex
                Case 0
                    My.Settings.HOAIAusgabe = enumAusgabe.HOAI2009
                Case 1
                    My.Settings.HOAIAusgabe = enumAusgabe.HOAI2002
                Case 2
                    My.Settings.HOAIAusgabe = enumAusgabe.HOAI1996
                Case 3
                    My.Settings.HOAIAusgabe = enumAusgabe.HOAI1991
            End Select

            ' The table is saved only as its position in the current list. It has meaning only
            ' together with the edition saved above.
            My.Settings.HOAITafel = cbxHOAITafel.SelectedIndex
            My.Settings.EuroStattDM = chkEuroStattDM.Checked
            My.Settings.InterPolAufNull = optInterPol2.Checked
            My.Settings.PrintRW = chkPrintRechenweg.Checked
            .Close()
        End With
    End Sub

	Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub
	''' <summary>
	''' Enables the six per-frame boxes only while ShowCurrentFrames is unchecked. This matches OK,
	''' which saves them only in that state.
	''' </summary>
	Private Sub chkShowCurrentFrames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowCurrentFrames.CheckedChanged
		Select Case chkShowCurrentFrames.Checked
			Case False
				With Me
					.chkShowFrmHonorartafel.Enabled = True
					.chkShowFrmGrundhonorar.Enabled = True
					.chkShowFrmLeistungsphasen.Enabled = True
					.chkShowFrmAbinderungen.Enabled = True
					.chkShowFrmSonstiges.Enabled = True
					.chkShowFrmGesamthonorar.Enabled = True
				End With
			Case True
				With Me
					.chkShowFrmHonorartafel.Enabled = False
					.chkShowFrmGrundhonorar.Enabled = False
					.chkShowFrmLeistungsphasen.Enabled = False
					.chkShowFrmAbinderungen.Enabled = False
					.chkShowFrmSonstiges.Enabled = False
					.chkShowFrmGesamthonorar.Enabled = False
				End With
		End Select
	End Sub

	Private Sub txtNebenkostensatz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNebenkostensatz.KeyPress
		' Codes 3 and 22 are Ctrl+C and Ctrl+V. They return before any filtering so copy and paste
		' work, which means pasted text can contain characters that typing would block.
		If Asc(e.KeyChar) = 3 Or Asc(e.KeyChar) = 22 Then Exit Sub
		' A period is turned into a comma, so either key enters the decimal separator.
		If Asc(e.KeyChar) = 46 Then e.KeyChar = ","
		' Enter (13) is marked handled here too, but the check further down still acts on it.
		Select Case Asc(e.KeyChar)
			Case 8, 44, 48 To 57 'Ziffern, Komma, Backspace 
			Case Else 'alle anderen Zeichen 
				e.Handled = True 'unterdrücken 
		End Select
		' When the whole text is selected, the typed comma replaces it, so the one-comma rule is
		' skipped.
		If Not Len(txtNebenkostensatz.Text) = txtNebenkostensatz.SelectionLength Then 'nicht alles selektiert 
			'Nur ein Dezimaltrennzeichen erlauben 
            If Asc(e.KeyChar) = 44 And InStr(txtNebenkostensatz.Text, ",") <> 0 Then e.KeyChar = ""
        End If
        If Asc(e.KeyChar) = 13 Then
            e.KeyChar = ""
            ' Enter commits the value: 19 becomes 0.19, which is shown as "19,00 %". Selecting all
            ' then lets the next keystroke replace the whole value.
            txtNebenkostensatz.Text = Format(GetValFromString(txtNebenkostensatz.Text) / 100.0#, "#,##0.00 %")
            txtNebenkostensatz.SelectAll()
        End If
    End Sub

    Private Sub txtNebenkostensatz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNebenkostensatz.Validated
        ' Leaving the box reformats it the same way, so the value shows as a percentage even
        ' without Enter.
        txtNebenkostensatz.Text = Format(GetValFromString(txtNebenkostensatz.Text) / 100.0#, "#,##0.00%")
    End Sub
    ''' <summary>
    ''' Applies the same key rules as the Nebenkosten box: copy and paste pass, a period becomes a
    ''' comma, there is only one comma, and Enter reformats.
    ''' </summary>
    Private Sub txtMehrwertsteuersatz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMehrwertsteuersatz.KeyPress
        If Asc(e.KeyChar) = 3 Or Asc(e.KeyChar) = 22 Then Exit Sub
        If Asc(e.KeyChar) = 46 Then e.KeyChar = ","
        Select Case Asc(e.KeyChar)
            Case 8, 44, 48 To 57 'Ziffern, Komma, Backspace 
            Case Else 'alle anderen Zeichen 
                e.Handled = True 'unterdrücken 
        End Select
        If Not Len(txtMehrwertsteuersatz.Text) = txtMehrwertsteuersatz.SelectionLength Then 'nicht alles selektiert 
            'Nur ein Dezimaltrennzeichen erlauben 
            If Asc(e.KeyChar) = 44 And InStr(txtMehrwertsteuersatz.Text, ",") <> 0 Then e.KeyChar = ""
        End If
        If Asc(e.KeyChar) = 13 Then
            e.KeyChar = ""
            txtMehrwertsteuersatz.Text = Format(GetValFromString(txtMehrwertsteuersatz.Text) / 100.0#, "#,##0.00 %")
            txtMehrwertsteuersatz.SelectAll()
        End If
    End Sub

    Private Sub txtMehrwertsteuersatz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMehrwertsteuersatz.Validated
        ' Reformats the rate as a percentage when focus leaves the box, in the same pattern as the
        ' Enter key.
        txtMehrwertsteuersatz.Text = Format(GetValFromString(txtMehrwertsteuersatz.Text) / 100.0#, "#,##0.00 %")
    End Sub

    Private Sub frmOptions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so any unconfirmed edits are replaced
        ' by the stored values.
        Call frmOptReDraw()
    End Sub

    ''' <summary>
    ''' The table list follows the chosen edition. The edition setting is written by OK only, so
    ''' Cancel leaves it, and with it the saved table, as they were.
    ''' </summary>
    Private Sub cbxHOAIAusgabe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxHOAIAusgabe.SelectedIndexChanged
        ' LoadTafeln only appends, so the old list must be cleared first or the two editions'
        ' tables would mix.
        cbxHOAITafel.Items.Clear()
        Call LoadTafeln()
        ' Always resets to the first table. Restoring a saved table therefore has to happen after
        ' the edition is set.
        cbxHOAITafel.SelectedIndex = 0
    End Sub
End Class
