' Handles the main form's input controls for the fee calculation. Checkboxes and rate boxes write
' straight into the current table MyHonorartafel or into MyHonorarberechnung, and each change ends
' with MyRechnerForm.ReDraw(False) so the display follows. The numeric boxes share one pattern:
' KeyPress filters keystrokes and commits on Enter, and Validated commits again when focus leaves.
' Picture clicks toggle the six sub-panels of MyRechnerForm, while the mnuORtsb routines handle
' new, open, save, barometer, print and web update. New and Open hold LoadingInProgress across the
' full ReDraw(True), which the Umbau and Wiederholungen checkbox handlers test so loaded values
' are not overwritten.
Imports HoaiLib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs both when the button gains its check and when it loses it, so LeistungsbildSub follows
    ''' optLeistungsbildSub2 on each change. Unlike the checkbox handlers below, it does not test
    ''' LoadingInProgress.
    ''' </summary>
    Private Sub optLeistungsbildSub2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLeistungsbildSub2.CheckedChanged

        'Mehrfachplanerstellung
        MyHonorartafel.LeistungsbildSub = optLeistungsbildSub2.Checked
        MyRechnerForm.ReDraw(False)

    End Sub

    Private Sub chkUmbauten_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUmbauten.CheckedChanged

        ' Skipped while New or Open hold LoadingInProgress, so setting the box during a load does
        ' not reset UmbauUser to the minimum or to zero.
        If Not MyHonorarberechnung.LoadingInProgress Then
            Select Case chkUmbauten.Checked
                Case True
                    MyHonorartafel.Umbau = True
                    ' Checking starts the user rate at the table's UmbausatzMin. Unchecking sets
                    ' it to 0, so no earlier rate remains.
                    MyHonorartafel.UmbauUser = MyHonorartafel.UmbausatzMin
                Case False
                    MyHonorartafel.Umbau = False
                    MyHonorartafel.UmbauUser = 0
            End Select

            MyRechnerForm.ReDraw(False)
        End If

    End Sub

    Private Sub txtUmbauSatz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUmbauSatz.KeyPress

        ' Char codes 3 and 22 are Ctrl+C and Ctrl+V. They bypass all filtering so copy and paste
        ' keep working, which also means pasted text reaches the box unfiltered and is only parsed
        ' when committed.
        If Asc(e.KeyChar) <> 3 And Asc(e.KeyChar) <> 22 Then

            ' A period (46) is turned into a comma (44), the only decimal separator the filter
            ' lets through, so typing 12.5 yields 12,5.
            If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

            ' Keys.D0 to Keys.D9 are 48 to 57, the same as the char codes of '0' to '9', and
            ' Keys.Back is 8, the backspace char, so the Keys values work as char codes here.
            ' Every other char, Enter included, is marked handled and not inserted.
            Select Case Asc(e.KeyChar)
                Case Keys.Back
                    'Rückschritt erlaubt
                Case Keys.D0 To Keys.D9
                    'erlaubt
                Case 44
                    'Komma erlaubt
                Case Else
                    e.Handled = True
            End Select

            ' When the whole text is selected, the next key replaces it, so a comma is then
            ' allowed even if the text already has one. Otherwise a second comma is blanked to
            ' Chr(0).
            If Len(txtUmbauSatz.Text) <> txtUmbauSatz.SelectionLength Then

                'Nur die Kommas im Honorar müssen überprüft werden, 
                'da Rundungen i.d.R. nicht in größerer Anzahl
                'als 2 Stellen erfolgt, 
                'so daß nicht mehrere Kommas im Text steht.

                If Asc(e.KeyChar) = 44 And InStr(txtUmbauSatz.Text, Chr(44)) <> 0 Then
                    e.KeyChar = Chr(0)
                End If
            End If

            ' Enter (13) was already marked handled above, but this branch still runs, blanks the
            ' char and commits. Trace: with text 7,5 and UmbauUser 0.05, if GetValFromString
            ' returns 7.5, then 7.5/100 = 0.075 differs, so it is stored and the form redraws.
            If Asc(e.KeyChar) = 13 Then

                e.KeyChar = Chr(0)

                If MyHonorartafel.UmbauUser <> GetValFromString(txtUmbauSatz.Text) / 100 Then _
                    MyHonorartafel.UmbauUser = GetValFromString(txtUmbauSatz.Text) / 100

                MyRechnerForm.ReDraw(False)

                ' Selecting all lets the next typed value replace the committed one, and it also
                ' lets the comma check above accept a comma again.
                txtUmbauSatz.SelectAll()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Commits the same percentage when focus leaves, so a value typed without Enter is still
    ''' taken. The property is assigned only when the value differs, while ReDraw runs every time.
    ''' </summary>
    Private Sub txtUmbauSatz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUmbauSatz.Validated

        If MyHonorartafel.UmbauUser <> GetValFromString(txtUmbauSatz.Text) / 100 Then _
            MyHonorartafel.UmbauUser = GetValFromString(txtUmbauSatz.Text) / 100

        MyRechnerForm.ReDraw(False)

    End Sub

    Private Sub chkWiederholungen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWiederholungen.CheckedChanged

        ' Same guard as for Umbau: during a load, the box state must not reset WiederholungUser.
        If Not MyHonorarberechnung.LoadingInProgress Then
            Select Case chkWiederholungen.Checked
                Case True
                    MyHonorartafel.Wiederholungen = True
                    ' Checking seeds the rate with WiederholungSatzMin, and unchecking sets it to
                    ' 0.
                    MyHonorartafel.WiederholungUser = MyHonorartafel.WiederholungSatzMin
                Case False
                    MyHonorartafel.Wiederholungen = False
                    MyHonorartafel.WiederholungUser = 0
            End Select

            MyRechnerForm.ReDraw(False)
        End If

    End Sub

    Private Sub txtWiederholungSatz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWiederholungSatz.KeyPress

        If Asc(e.KeyChar) <> 3 And Asc(e.KeyChar) <> 22 Then

            If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

            ' Unlike the Umbau box, this filter also lets a minus (45) through, so negative rates
            ' can be entered.
            Select Case Asc(e.KeyChar)
                Case Keys.Back
                    'Rückschritt erlaubt
                Case Keys.D0 To Keys.D9
                    'erlaubt
                Case 44
                    'Komma erlaubt
                Case 45
                    'Minus erlaubt
                Case Else
                    e.Handled = True
            End Select

            ' A minus typed anywhere but position 0 is blanked. With the caret at 0, the next
            ' block still rejects it if the text already holds a minus, unless the whole text is
            ' selected.
            If Asc(e.KeyChar) = 45 And txtWiederholungSatz.SelectionStart <> 0 Then 'nur am Anfang des Texte Minus erlauben
                e.KeyChar = Chr(0)
            End If


            If Len(txtWiederholungSatz.Text) <> txtWiederholungSatz.SelectionLength Then

                'Nur die Kommas im Honorar müssen überprüft werden, 
                'da Rundungen i.d.R. nicht in größerer Anzahl
                'als 2 Stellen erfolgt, 
                'so daß nicht mehrere Kommas im Text steht.

                If Asc(e.KeyChar) = 44 And InStr(txtWiederholungSatz.Text, Chr(44)) <> 0 Then
                    e.KeyChar = Chr(0)
                End If

                If Asc(e.KeyChar) = 45 And InStr(txtWiederholungSatz.Text, Chr(45)) <> 0 Then
                    e.KeyChar = Chr(0)
                End If

            End If

            ' Enter commits the text as a percent stored as a fraction. For example, if -10 is
            ' read from the box, WiederholungUser becomes -0.1.
            If Asc(e.KeyChar) = 13 Then

                e.KeyChar = Chr(0)

                If MyHonorartafel.WiederholungUser <> GetValFromString(txtWiederholungSatz.Text) / 100 Then _
                    MyHonorartafel.WiederholungUser = GetValFromString(txtWiederholungSatz.Text) / 100

                MyRechnerForm.ReDraw(False)

                txtWiederholungSatz.SelectAll()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same focus-leave commit as for the Umbau rate, dividing by 100 before comparing and storing.
    ''' </summary>
    Private Sub txtWiederholungSatz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWiederholungSatz.Validated

        If MyHonorartafel.WiederholungUser <> GetValFromString(txtWiederholungSatz.Text) / 100 Then _
            MyHonorartafel.WiederholungUser = GetValFromString(txtWiederholungSatz.Text) / 100

        MyRechnerForm.ReDraw(False)

    End Sub

    ''' <summary>
    ''' Copies the check state into MyHonorarberechnung on every change, with no LoadingInProgress
    ''' guard, then redraws.
    ''' </summary>
    Private Sub chkBesondereLeistungenNebenkostenwirksam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBesondereLeistungenNebenkostenwirksam.CheckedChanged

        MyHonorarberechnung.BesondereLeistungenNebenkostenwirksam = chkBesondereLeistungenNebenkostenwirksam.Checked

        MyRechnerForm.ReDraw(False)

    End Sub

    Private Sub txtBesondereLeistungen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBesondereLeistungen.KeyPress

        If Asc(e.KeyChar) <> 3 And Asc(e.KeyChar) <> 22 Then

            If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

            Select Case Asc(e.KeyChar)
                Case Keys.Back
                    'Rückschritt erlaubt
                Case Keys.D0 To Keys.D9
                    'erlaubt
                Case 44
                    'Komma erlaubt
                Case 45
                    'Minus erlaubt
                Case Else
                    e.Handled = True
            End Select

            ' The minus rules match the Wiederholung box: a minus is kept only at position 0, and
            ' only if the text has none yet or is fully selected.
            If Asc(e.KeyChar) = 45 And txtBesondereLeistungen.SelectionStart <> 0 Then 'nur am Anfang des Texte Minus erlauben
                e.KeyChar = Chr(0)
            End If


            If Len(txtBesondereLeistungen.Text) <> txtBesondereLeistungen.SelectionLength Then

                'Nur die Kommas im Honorar müssen überprüft werden, 
                'da Rundungen i.d.R. nicht in größerer Anzahl
                'als 2 Stellen erfolgt, 
                'so daß nicht mehrere Kommas im Text steht.

                If Asc(e.KeyChar) = 44 And InStr(txtBesondereLeistungen.Text, Chr(44)) <> 0 Then
                    e.KeyChar = Chr(0)
                End If

                If Asc(e.KeyChar) = 45 And InStr(txtBesondereLeistungen.Text, Chr(45)) <> 0 Then
                    e.KeyChar = Chr(0)
                End If

            End If

            ' Unlike the rate boxes, the amount is stored as read, without dividing by 100. A
            ' value of 1500 read from the box stays 1500.
            If Asc(e.KeyChar) = 13 Then

                e.KeyChar = Chr(0)

                If MyHonorarberechnung.BesondereLeistungen <> GetValFromString(txtBesondereLeistungen.Text) Then _
                    MyHonorarberechnung.BesondereLeistungen = GetValFromString(txtBesondereLeistungen.Text)

                MyRechnerForm.ReDraw(False)

                txtBesondereLeistungen.SelectAll()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Focus-leave commit of the same undivided amount, assigned only when it differs.
    ''' </summary>
    Private Sub txtBesondereLeistungen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBesondereLeistungen.Validated
        If MyHonorarberechnung.BesondereLeistungen <> GetValFromString(txtBesondereLeistungen.Text) Then _
            MyHonorarberechnung.BesondereLeistungen = GetValFromString(txtBesondereLeistungen.Text)

        MyRechnerForm.ReDraw(False)

    End Sub

    ''' <summary>
    ''' Same filter as the Umbau box: digits, one comma and backspace, with no minus.
    ''' </summary>
    Private Sub txtNebenkostensatz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNebenkostensatz.KeyPress

        If Asc(e.KeyChar) <> 3 And Asc(e.KeyChar) <> 22 Then

            If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

            Select Case Asc(e.KeyChar)
                Case Keys.Back
                    'Rückschritt erlaubt
                Case Keys.D0 To Keys.D9
                    'erlaubt
                Case 44
                    'Komma erlaubt
                Case Else
                    e.Handled = True
            End Select


            If Len(txtNebenkostensatz.Text) <> txtNebenkostensatz.SelectionLength Then

                'Nur die Kommas im Honorar müssen überprüft werden, 
                'da Rundungen i.d.R. nicht in größerer Anzahl
                'als 2 Stellen erfolgt, 
                'so daß nicht mehrere Kommas im Text steht.

                If Asc(e.KeyChar) = 44 And InStr(txtNebenkostensatz.Text, Chr(44)) <> 0 Then
                    e.KeyChar = Chr(0)
                End If
            End If

            If Asc(e.KeyChar) = 13 Then

                e.KeyChar = Chr(0)

                ' Stored as a fraction: if 6 is read from the box, Nebenkostensatz becomes 0.06.
                If MyHonorarberechnung.Nebenkostensatz <> GetValFromString(txtNebenkostensatz.Text) / 100 Then _
                    MyHonorarberechnung.Nebenkostensatz = GetValFromString(txtNebenkostensatz.Text) / 100

                MyRechnerForm.ReDraw(False)

                txtNebenkostensatz.SelectAll()
            End If
        End If

    End Sub

    Private Sub txtNebenkostensatz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNebenkostensatz.Validated

        If MyHonorarberechnung.Nebenkostensatz <> GetValFromString(txtNebenkostensatz.Text) / 100 Then _
            MyHonorarberechnung.Nebenkostensatz = GetValFromString(txtNebenkostensatz.Text) / 100

        MyRechnerForm.ReDraw(False)

    End Sub

    ''' <summary>
    ''' Same filter as the Nebenkostensatz box, with no minus allowed.
    ''' </summary>
    Private Sub txtMehrwertsteuersatz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMehrwertsteuersatz.KeyPress

        If Asc(e.KeyChar) <> 3 And Asc(e.KeyChar) <> 22 Then

            If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

            Select Case Asc(e.KeyChar)
                Case Keys.Back
                    'Rückschritt erlaubt
                Case Keys.D0 To Keys.D9
                    'erlaubt
                Case 44
                    'Komma erlaubt
                Case Else
                    e.Handled = True
            End Select

            If Len(txtMehrwertsteuersatz.Text) <> txtMehrwertsteuersatz.SelectionLength Then

                'Nur die Kommas im Honorar müssen überprüft werden, 
                'da Rundungen i.d.R. nicht in größerer Anzahl
                'als 2 Stellen erfolgt, 
                'so daß nicht mehrere Kommas im Text steht.

                If Asc(e.KeyChar) = 44 And InStr(txtMehrwertsteuersatz.Text, Chr(44)) <> 0 Then
                    e.KeyChar = Chr(0)
                End If

            End If

            If Asc(e.KeyChar) = 13 Then

                e.KeyChar = Chr(0)

                ' Stored as a fraction: if 19 is read from the box, Mehrwertsteuersatz becomes
                ' 0.19.
                If MyHonorarberechnung.Mehrwertsteuersatz <> GetValFromString(txtMehrwertsteuersatz.Text) / 100 Then _
                    MyHonorarberechnung.Mehrwertsteuersatz = GetValFromString(txtMehrwertsteuersatz.Text) / 100

                MyRechnerForm.ReDraw(False)

                txtMehrwertsteuersatz.SelectAll()
            End If
        End If

    End Sub

    Private Sub txtMehrwertsteuersatz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMehrwertsteuersatz.Validated

        If MyHonorarberechnung.Mehrwertsteuersatz <> GetValFromString(txtMehrwertsteuersatz.Text) / 100 Then _
            MyHonorarberechnung.Mehrwertsteuersatz = GetValFromString(txtMehrwertsteuersatz.Text) / 100

        MyRechnerForm.ReDraw(False)

    End Sub

    ''' <summary>
    ''' Toggles item 0 of RechnerTeilformen: a hidden panel is shown and a shown one is hidden. The
    ''' index passed to Einblenden or Ausblenden matches the item index, and the handlers below
    ''' repeat this for items 1 to 5.
    ''' </summary>
    Private Sub picHonorartafel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHonorartafel.Click

        With MyRechnerForm.RechnerTeilformen.Item(0)

            Select Case .Eingeblendet
                Case False
                    .Einblenden(0, True)
                Case True
                    .Ausblenden(0, True)
            End Select

        End With
    End Sub

    Private Sub picGrundhonorar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGrundhonorar.Click

        With MyRechnerForm.RechnerTeilformen.Item(1)

            Select Case .Eingeblendet
                Case False
                    .Einblenden(1, True)
                Case True
                    .Ausblenden(1, True)
            End Select

        End With

    End Sub

    Private Sub picLeistungsphasen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLeistungsphasen.Click

        With MyRechnerForm.RechnerTeilformen.Item(2)

            Select Case .Eingeblendet
                Case False
                    .Einblenden(2, True)
                Case True
                    .Ausblenden(2, True)
            End Select

        End With

    End Sub

    Private Sub picErhoehungen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picErhoehungen.Click

        With MyRechnerForm.RechnerTeilformen.Item(3)

            Select Case .Eingeblendet
                Case False
                    .Einblenden(3, True)
                Case True
                    .Ausblenden(3, True)
            End Select

        End With

    End Sub

    Private Sub picSonstiges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSonstiges.Click

        With MyRechnerForm.RechnerTeilformen.Item(4)

            Select Case .Eingeblendet
                Case False
                    .Einblenden(4, True)
                Case True
                    .Ausblenden(4, True)
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Last of the six toggles, for item 5.
    ''' </summary>
    Private Sub picGesamthonorar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGesamthonorar.Click

        With MyRechnerForm.RechnerTeilformen.Item(5)

            Select Case .Eingeblendet
                Case False
                    .Einblenden(5, True)
                Case True
                    .Ausblenden(5, True)
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Takes the current Nettohonorar as the new BarometerStartWert, then redraws so the barometer
    ''' starts again from the present result.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click

        MyHonorarberechnung.BarometerStartWert = MyHonorarberechnung.Nettohonorar

        MyRechnerForm.ReDraw(False)

    End Sub

    Private Sub FixOnTopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FixOnTopToolStripMenuItem.Click
        ' Flips TopMost, so the window either stays above others or stops doing so.
        Select Case TopMost
            Case False
                TopMost = True
            Case True
                TopMost = False
        End Select
    End Sub

    ''' <summary>
    ''' Starts a new calculation. After the save prompt, the tables are reloaded and the current
    ''' table, plus the Umbau and Wiederholungen settings of every table, are reset before a full
    ''' redraw.
    ''' </summary>
    Private Sub mnuORtsb_New()

        ' Cancel leaves everything as it is, Yes saves first, and No discards the changes.
        If MyHonorarberechnung.DataChanged = True Then

            Select Case MsgBox("Möchten Sie die Änderungen speichern?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "HOAI-Honorarrechner")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    MyHonorarberechnung.SaveToFile(False)
                Case MsgBoxResult.No
                    'tue nix
            End Select

        End If

        ' The tables are emptied and reloaded for the edition stored in the settings; 2009 loads
        ' the 2009 tables, any other edition loads the 2002 tables.
        MyHonorarberechnung.Honorartafeln.Clear()
        If My.Settings.HOAIAusgabe = enumAusgabe.HOAI2009 Then
            MyHonorarberechnung.Load_2009()
        Else
            MyHonorarberechnung.Load_2002()
        End If
        ' TafelCurrent must be set from the settings before it is used as the index that picks
        ' MyHonorartafel below.
        LoadSettings(False)
        MyHonorarberechnung.AusgabeGewaehlt = My.Settings.HOAIAusgabe
        MyHonorarberechnung.TafelCurrent = My.Settings.HOAITafel

        ' Clearing the file name means the new calculation is not tied to the previously opened
        ' file.
        MyHonorarberechnung.UserFileName = ""
        MyHonorartafel = MyHonorarberechnung.Honorartafeln(MyHonorarberechnung.TafelCurrent)


        With MyHonorartafel

            ' Zone, rate index and rate all start at 0.
            .Zone = 0
            .HonorarsatzIndex = 0
            .Honorarsatz = 0
            ' The entry value starts at the first row of the chosen edition's table; the editions
            ' before 1991 leave it as it is.
            Select Case .AusgabeGewaehlt
                Case enumAusgabe.HOAI2009
                    .Eingangsangabe = .Honorarzeilen2009(0).Spalte0
                Case enumAusgabe.HOAI2002
                    .Eingangsangabe = .Honorarzeilen2002(0).Spalte0
                Case enumAusgabe.HOAI1996
                    .Eingangsangabe = .Honorarzeilen1996(0).Spalte0
                Case enumAusgabe.HOAI1991
                    .Eingangsangabe = .Honorarzeilen1991(0).Spalte0
                Case enumAusgabe.HOAI1988
                Case enumAusgabe.HOAI1985
                Case enumAusgabe.HOAI1977
                Case enumAusgabe.HOAI1971
            End Select

        End With

        ' Resetting LeistungsbildSub and the phase ratings touches only the current table, and
        ' each phase is set to its BewertungMax.
        MyHonorartafel.LeistungsbildSub = False

        For Each Lph As Leistungsphase In MyHonorartafel.Leistungsphasen
            Lph.Bewertung = Lph.BewertungMax
        Next

        ' Umbau and Wiederholungen are cleared on every table, not only the current one, so
        ' switching tables later shows no leftover values.
        For Each Tafel As Honorartafel In MyHonorarberechnung.Honorartafeln

            With Tafel

                .Umbau = False
                .UmbauUser = 0

                .Wiederholungen = False
                .WiederholungUser = 0

            End With

        Next

        MyHonorarberechnung.BesondereLeistungen = 0
        MyHonorarberechnung.BesondereLeistungenNebenkostenwirksam = False
        ' DataChanged is cleared after all the resets, so the fresh state does not count as a
        ' change before the redraw.
        MyHonorarberechnung.DataChanged = False

        ' As on opening a file, the combo handlers keep still while the lists are refilled.
        MyHonorarberechnung.LoadingInProgress = True
        MyRechnerForm.ReDraw(True)
        MyHonorarberechnung.LoadingInProgress = False

    End Sub

    ''' <summary>
    ''' Cancel aborts before anything is loaded. No clears UserFileName before the load, and Yes
    ''' saves first.
    ''' </summary>
    Private Sub mnuORtsb_Open()

        If MyHonorarberechnung.DataChanged Then

            Select Case MsgBox("Möchten Sie Ihre Änderungen speichern?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "HOAI-Honorarrechner")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    MyHonorarberechnung.SaveToFile(False)
                Case MsgBoxResult.No
                    MyHonorarberechnung.UserFileName = ""
            End Select

        End If

        With MyHonorarberechnung

            ' LoadingInProgress stays set through both LoadFromFile and the full ReDraw(True), so
            ' the Umbau and Wiederholungen checkbox handlers do not reset rates while controls are
            ' refilled.
            .LoadingInProgress = True

            .LoadFromFile(False)

            ' MyHonorartafel is picked again using the TafelCurrent in effect after LoadFromFile.
            MyHonorartafel = .Honorartafeln.Item(MyHonorarberechnung.TafelCurrent)
            MyRechnerForm.ReDraw(True)

            .LoadingInProgress = False

        End With

    End Sub

    Private Sub mnuORtsb_Save()

        ' Layout is suspended while saving and resumed before the redraw.
        SuspendLayout()

        MyHonorarberechnung.SaveToFile(False)

        ResumeLayout()
        MyRechnerForm.ReDraw(False)

    End Sub

    Private Sub mnuORtsb_Barometer()

        ' The barometer state is read from whether Panel2 of SplitContainer1 is collapsed:
        ' collapsed means show, otherwise hide.
        Select Case SplitContainer1.Panel2Collapsed
            Case True
                MyRechnerForm.BarometerShow()
            Case False
                MyRechnerForm.BarometerHide()
        End Select

    End Sub

    Private Sub mnuORtsb_Drucken()

        ' Printing is handed entirely to MyHonorarberechnung.
        MyHonorarberechnung.BerechnungDrucken()

    End Sub

    Private Sub mnuORtsb_WebUpdate()
        ' Any exception while creating or showing the update dialog is caught and reported in a
        ' message box instead of propagating.
        Try
            Dim WebRequest As New hoaiwreq.frmWebUpdate
            WebRequest.ShowDialog()
        Catch ex As Exception
            MsgBox("Fehler bei der Initialisierung des WebUpdates")
        End Try

    End Sub

End Class
