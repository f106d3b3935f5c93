' Routes the main window's menu, toolbar, combo box, text box and grid events into the shared
' calculation state. Most file, print, update and barometer actions go to common mnuORtsb_
' routines. Changes to edition, table, zone, rate and input update MyHonorarberechnung or the
' current MyHonorartafel, then call MyRechnerForm.ReDraw(False) to refresh the display. Changing
' the edition reloads Honorartafeln and re-selects a table in cbxParargraph, and that selection
' change resets zone, rate, phases and base amount for the new table. The three combo box handlers
' do nothing while MyHonorarberechnung.LoadingInProgress is set, so filling controls during
' loading does not feed back into the model.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Ereignisbehandlungen"

#Region "Formular"
    ''' <summary>
    ''' Stores which of the six calculator sub-panels are shown, but only when ShowCurrentFrames is
    ''' on; otherwise the stored flags keep their earlier values. RechnerTeilformen positions 0 to 5
    ''' must stay in the same order as these six settings.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'aktuelle Einstellungen speichern
        If My.Settings.ShowCurrentFrames Then

            My.Settings.ShowFrmHonorartafel = MyRechnerForm.RechnerTeilformen(0).Eingeblendet
            My.Settings.ShowFrmGrundhonorar = MyRechnerForm.RechnerTeilformen(1).Eingeblendet
            My.Settings.ShowFrmLeistungsphasen = MyRechnerForm.RechnerTeilformen(2).Eingeblendet
            My.Settings.ShowFrmAbminderungen = MyRechnerForm.RechnerTeilformen(3).Eingeblendet
            My.Settings.ShowFrmSonstiges = MyRechnerForm.RechnerTeilformen(4).Eingeblendet
            My.Settings.ShowFrmGesamthonorar = MyRechnerForm.RechnerTeilformen(5).Eingeblendet

        End If

        'statische Variablen freigeben
        MyHonorarberechnung = Nothing
        MyHonorartafel = Nothing
        MyHonorarzone = Nothing
        MyLeistungsphase = Nothing

        'Gibt es eine Updatedatei
        If IO.File.Exists("hoai30.ex_") = True Then
            ' "hoai30.ex_" is looked for relative to the current working directory, not the
            ' program folder. When it exists, hoairepl.exe is started with Wait set to False, so
            ' closing goes on without waiting for it.
            Call Shell("hoairepl.exe", AppWinStyle.MaximizedFocus, False)
        End If

    End Sub
#End Region

#Region "Hauptmenü"

    'Datei
    Private Sub mnuNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNeu.Click
        ' New, Open, Save and Print from the menu and from the toolbar all call the same mnuORtsb_
        ' routines, so changes to their behaviour belong in those routines rather than in these
        ' handlers.
        mnuORtsb_New()
    End Sub

    Private Sub mnuOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOeffnen.Click
        mnuORtsb_Open()
    End Sub

    Private Sub mnuSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpeichern.Click
        mnuORtsb_Save()
    End Sub

    Private Sub mnuSpeichernUnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpeichernUnter.Click
        Me.SuspendLayout()
        ' Save-as calls SaveToFile directly with True, while plain save goes through
        ' mnuORtsb_Save. Layout is suspended during the save, and the calculator display is
        ' redrawn afterwards.
        MyHonorarberechnung.SaveToFile(True)
        Me.ResumeLayout()
        MyRechnerForm.ReDraw(False)
    End Sub

    Private Sub mnuDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrucken.Click
        mnuORtsb_Drucken()

    End Sub

    Private Sub mnuBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeenden.Click
        ' Close raises FormClosed, so the panel settings and update check in frmMain_FormClosed
        ' also run for this menu item.
        Me.Close()
    End Sub

#Region "Ansicht"

    Private Sub KompaktToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KompaktToolStripMenuItem.Click
        ' Kompakt hides all sub-panels at once and Erweitert shows them all. frmMain_FormClosed
        ' later stores the resulting panel state.
        MyRechnerForm.AusblendenGesamt()
    End Sub
    Private Sub ErweitertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErweitertToolStripMenuItem.Click
        MyRechnerForm.EinblendenGesamt()
    End Sub

    Private Sub BarometerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarometerToolStripMenuItem.Click
        mnuORtsb_Barometer()
    End Sub
#End Region

#Region "Kopie Auflagen Ansicht"
    Private Sub mnu2009_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu2009.Click
        ' The table index is read before the list is cleared, while MyHonorartafel still refers to
        ' a table of the old edition. It is the only link used to carry the user's table choice
        ' over to the new edition.
        Dim intTafel As Short = MyHonorartafel.Tafelindex

        ' Nothing happens when 2009 is already active, so the loaded tables and the current
        ' selection stay as they are.
        If MyHonorarberechnung.AusgabeGewaehlt <> enumAusgabe.HOAI2009 Then
            MyHonorarberechnung.Honorartafeln.Clear()
            MyHonorarberechnung.Load_2009()
            MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI2009
            Dim honorartafel As HoaiLib.Honorartafel

            Me.cbxParargraph.Items.Clear()
            For Each honorartafel In MyHonorarberechnung.Honorartafeln
                cbxParargraph.Items.Add(honorartafel.Paragraph)
            Next

            ' Translates the old Tafelindex into the position of the matching paragraph in the
            ' refilled combo box; for example, index 9 selects entry 12 and index 15 selects entry
            ' 13. Setting SelectedIndex raises cbxParargraph_SelectedIndexChanged, which points
            ' MyHonorartafel at the new table and resets the inputs. An index outside 1 to 19
            ' leaves no entry selected after the clear.
            Select Case intTafel
                Case 1
                    Me.cbxParargraph.SelectedIndex = 6
                Case 2
                    Me.cbxParargraph.SelectedIndex = 7
                Case 3
                    ' Index 3 has no entry in the 2009 set, so the user is told and position 6 is
                    ' chosen, the same as for index 1.
                    MsgBox("Wertermittlungen sind in der HOAI 2009 nicht mehr enthalten. Bitte wählen Sie eine andere Honorartafel", MsgBoxStyle.Information, "HOAI-Honorarrechner")
                    Me.cbxParargraph.SelectedIndex = 6
                Case 4
                    Me.cbxParargraph.SelectedIndex = 0
                Case 5
                    Me.cbxParargraph.SelectedIndex = 1
                Case 6
                    Me.cbxParargraph.SelectedIndex = 2
                Case 7
                    Me.cbxParargraph.SelectedIndex = 3
                Case 8
                    Me.cbxParargraph.SelectedIndex = 4
                Case 9
                    Me.cbxParargraph.SelectedIndex = 12
                Case 10
                    Me.cbxParargraph.SelectedIndex = 5
                Case 11
                    Me.cbxParargraph.SelectedIndex = 8
                Case 12
                    Me.cbxParargraph.SelectedIndex = 9
                Case 13
                    Me.cbxParargraph.SelectedIndex = 10
                Case 14
                    Me.cbxParargraph.SelectedIndex = 11
                Case 15
                    Me.cbxParargraph.SelectedIndex = 13
                Case 16
                    Me.cbxParargraph.SelectedIndex = 14
                Case 17
                    Me.cbxParargraph.SelectedIndex = 15
                Case 18
                    Me.cbxParargraph.SelectedIndex = 16
                Case 19
                    Me.cbxParargraph.SelectedIndex = 17

            End Select

            MyRechnerForm.ReDraw(False)

        End If
    End Sub

    Private Sub mnu2002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu2002.Click
        Dim intTafel As Short = MyHonorartafel.Tafelindex
        Dim honorartafel As HoaiLib.Honorartafel

        'nur etwas geschehen lassen, wenn Auflage gewechselt wird
        If MyHonorarberechnung.AusgabeGewaehlt <> enumAusgabe.HOAI2002 Then
            ' The list is reloaded only when leaving 2009. The earlier editions share the set
            ' filled by Load_2002, which mnu1996_Click and mnu1991_Click load as well.
            If MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI2009 Then
                MyHonorarberechnung.Honorartafeln.Clear()
                MyHonorarberechnung.Load_2002()
                MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI2002

                'Combobox der Tafeln leeren und neu befüllen und Tafelnummerumsetzen
                Me.cbxParargraph.Items.Clear()
                For Each honorartafel In MyHonorarberechnung.Honorartafeln
                    cbxParargraph.Items.Add(honorartafel.Paragraph)
                Next

                ' Maps the 2009 Tafelindex to its position in the reloaded list; for example, 7
                ' selects entry 0 and 13 selects entry 8. This branch calls no ReDraw itself,
                ' because the redraw comes from cbxParargraph_SelectedIndexChanged, raised by
                ' setting SelectedIndex.
                Select Case intTafel
                    Case 1
                        Me.cbxParargraph.SelectedIndex = 3
                    Case 2
                        Me.cbxParargraph.SelectedIndex = 4
                    Case 3
                        Me.cbxParargraph.SelectedIndex = 5
                    Case 4
                        Me.cbxParargraph.SelectedIndex = 6
                    Case 5
                        Me.cbxParargraph.SelectedIndex = 7
                    Case 6
                        Me.cbxParargraph.SelectedIndex = 9
                    Case 7
                        Me.cbxParargraph.SelectedIndex = 0
                    Case 8
                        Me.cbxParargraph.SelectedIndex = 1
                    Case 9
                        Me.cbxParargraph.SelectedIndex = 10
                    Case 10
                        Me.cbxParargraph.SelectedIndex = 11
                    Case 11
                        Me.cbxParargraph.SelectedIndex = 12
                    Case 12
                        Me.cbxParargraph.SelectedIndex = 13
                    Case 13
                        Me.cbxParargraph.SelectedIndex = 8
                    Case 14
                        Me.cbxParargraph.SelectedIndex = 14
                    Case 15
                        Me.cbxParargraph.SelectedIndex = 15
                    Case 16
                        Me.cbxParargraph.SelectedIndex = 16
                    Case 17
                        Me.cbxParargraph.SelectedIndex = 17
                    Case 18
                        Me.cbxParargraph.SelectedIndex = 18
                End Select

            Else
                ' Switching between editions before 2009 keeps the loaded tables and the current
                ' selection. Only the edition flag changes, and the display is redrawn with it.
                MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI2002
                MyRechnerForm.ReDraw(False)

            End If

        End If

    End Sub

    Private Sub mnu1996_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1996.Click
        Dim intTafel As Short = MyHonorartafel.Tafelindex
        Dim Honorartafel As HoaiLib.Honorartafel

        'nur etwas geschehen lassen, wenn Auflage gewechselt wird
        If MyHonorarberechnung.AusgabeGewaehlt <> enumAusgabe.HOAI1996 Then
            ' Follows the same flow as mnu2002_Click: reload and remap only when leaving 2009,
            ' otherwise just switch the edition flag and redraw.
            If MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI2009 Then
                MyHonorarberechnung.Honorartafeln.Clear()
                MyHonorarberechnung.Load_2002()
                MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI1996

                'Combobox der Tafeln leeren und neu befüllen und Tafelnummerumsetzen
                Me.cbxParargraph.Items.Clear()
                For Each Honorartafel In MyHonorarberechnung.Honorartafeln
                    cbxParargraph.Items.Add(Honorartafel.Paragraph)
                Next

                ' This index-to-position table is the same as the one in mnu2002_Click and
                ' mnu1991_Click. All three must be changed together if the order of the list from
                ' Load_2002 changes.
                Select Case intTafel
                    Case 1
                        Me.cbxParargraph.SelectedIndex = 3
                    Case 2
                        Me.cbxParargraph.SelectedIndex = 4
                    Case 3
                        Me.cbxParargraph.SelectedIndex = 5
                    Case 4
                        Me.cbxParargraph.SelectedIndex = 6
                    Case 5
                        Me.cbxParargraph.SelectedIndex = 7
                    Case 6
                        Me.cbxParargraph.SelectedIndex = 9
                    Case 7
                        Me.cbxParargraph.SelectedIndex = 0
                    Case 8
                        Me.cbxParargraph.SelectedIndex = 1
                    Case 9
                        Me.cbxParargraph.SelectedIndex = 10
                    Case 10
                        Me.cbxParargraph.SelectedIndex = 11
                    Case 11
                        Me.cbxParargraph.SelectedIndex = 12
                    Case 12
                        Me.cbxParargraph.SelectedIndex = 13
                    Case 13
                        Me.cbxParargraph.SelectedIndex = 8
                    Case 14
                        Me.cbxParargraph.SelectedIndex = 14
                    Case 15
                        Me.cbxParargraph.SelectedIndex = 15
                    Case 16
                        Me.cbxParargraph.SelectedIndex = 16
                    Case 17
                        Me.cbxParargraph.SelectedIndex = 17
                    Case 18
                        Me.cbxParargraph.SelectedIndex = 18
                End Select

            Else
                MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI1996
                MyRechnerForm.ReDraw(False)

            End If

        End If
    End Sub

    Private Sub mnu1991_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1991.Click
        Dim intTafel As Short = MyHonorartafel.Tafelindex
        Dim Honorartafel As HoaiLib.Honorartafel

        'nur etwas geschehen lassen, wenn Auflage gewechselt wird
        If MyHonorarberechnung.AusgabeGewaehlt <> enumAusgabe.HOAI1991 Then
            ' Follows the same flow as mnu2002_Click, setting the edition flag to HOAI1991
            ' instead.
            If MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI2009 Then
                MyHonorarberechnung.Honorartafeln.Clear()
                MyHonorarberechnung.Load_2002()
                MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI1991

                'Combobox der Tafeln leeren und neu befüllen und Tafelnummerumsetzen
                Me.cbxParargraph.Items.Clear()
                For Each Honorartafel In MyHonorarberechnung.Honorartafeln
                    cbxParargraph.Items.Add(Honorartafel.Paragraph)
                Next


                ' Uses the same mapping as the other editions before 2009; for example, index 13
                ' selects entry 8.
                Select Case intTafel
                    Case 1
                        Me.cbxParargraph.SelectedIndex = 3
                    Case 2
                        Me.cbxParargraph.SelectedIndex = 4
                    Case 3
                        Me.cbxParargraph.SelectedIndex = 5
                    Case 4
                        Me.cbxParargraph.SelectedIndex = 6
                    Case 5
                        Me.cbxParargraph.SelectedIndex = 7
                    Case 6
                        Me.cbxParargraph.SelectedIndex = 9
                    Case 7
                        Me.cbxParargraph.SelectedIndex = 0
                    Case 8
                        Me.cbxParargraph.SelectedIndex = 1
                    Case 9
                        Me.cbxParargraph.SelectedIndex = 10
                    Case 10
                        Me.cbxParargraph.SelectedIndex = 11
                    Case 11
                        Me.cbxParargraph.SelectedIndex = 12
                    Case 12
                        Me.cbxParargraph.SelectedIndex = 13
                    Case 13
                        Me.cbxParargraph.SelectedIndex = 8
                    Case 14
                        Me.cbxParargraph.SelectedIndex = 14
                    Case 15
                        Me.cbxParargraph.SelectedIndex = 15
                    Case 16
                        Me.cbxParargraph.SelectedIndex = 16
                    Case 17
                        Me.cbxParargraph.SelectedIndex = 17
                    Case 18
                        Me.cbxParargraph.SelectedIndex = 18
                End Select

            Else
                MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI1991
                MyRechnerForm.ReDraw(False)

            End If
        End If

    End Sub

    Private Sub mnu1988_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1988.Click

    End Sub

    Private Sub mnu1985_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1985.Click

    End Sub

    Private Sub mnu1977_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1977.Click

    End Sub

    Private Sub mnu1971_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1971.Click

    End Sub

#End Region

#Region "Anpassen"

    Private Sub mnuLineareExtrapolation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLineareExtrapolation.Click
        ' The adjustment method is set on the current table only.
        ' cbxParargraph_SelectedIndexChanged sets it back to 0 on every table, so it is lost when
        ' another table is picked.
        MyHonorartafel.FortschreibungGewaehlt = enumFortschreibung.LinEx
        MyRechnerForm.ReDraw(False)
    End Sub

    Private Sub mnuRifT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRifT.Click
        MyHonorartafel.FortschreibungGewaehlt = enumFortschreibung.RifT
        MyRechnerForm.ReDraw(False)
    End Sub

    Private Sub mnuHIV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHIV.Click
        MyHonorartafel.FortschreibungGewaehlt = enumFortschreibung.HIVKom
        MyRechnerForm.ReDraw(False)
    End Sub

    Private Sub mnuAHOi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAHOi.Click
        MyHonorartafel.FortschreibungGewaehlt = enumFortschreibung.AHOi
        MyRechnerForm.ReDraw(False)
    End Sub

    Private Sub mnuAHOh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAHOh.Click
        MyHonorartafel.FortschreibungGewaehlt = enumFortschreibung.AHOh
        MyRechnerForm.ReDraw(False)
    End Sub

    Private Sub mnuWebUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebUpdate.Click
        ' The menu item and tsbWebUpdate_Click share mnuORtsb_WebUpdate.
        mnuORtsb_WebUpdate()
    End Sub

#End Region

#Region "Extras"

    Private Sub OptionenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionen.Click
        ' ShowDialog blocks until the options dialog closes, so the following redraw already shows
        ' any changed options.
        frmOptions.ShowDialog()
        MyRechnerForm.ReDraw(False)
    End Sub
#End Region

#Region "? Hilfe"

    Private Sub mnuHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfe.Click
        Try
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, "files\copyright.html")
        Catch ex As Exception
            MsgBox("Fehler beim anzeigen der Hilfedatei")
        End Try
    End Sub

    Private Sub mnuRegistrieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegistrieren.Click
        frmTrialversion.ShowDialog()
    End Sub

    Private Sub mnuHOAI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHOAI.Click
        Try
            ' Shows the document set as HelpProvider2's namespace, with the same catch-and-report
            ' handling as mnuHilfe_Click.
            Help.ShowHelp(Me, Me.HelpProvider2.HelpNamespace)
        Catch ex As Exception
            MsgBox("Fehler beim anzeigen der HOAI")
        End Try
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        frmAbout.ShowDialog()
    End Sub

#End Region

#End Region

#Region "Toolbar"

#Region "Datei"
    Private Sub tsbNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNeu.Click
        mnuORtsb_New()
    End Sub

    Private Sub tsbOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOeffnen.Click
        mnuORtsb_Open()
    End Sub

    Private Sub tsbSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSpeichern.Click
        mnuORtsb_Save()
    End Sub

    Private Sub tsbDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDrucken.Click
        mnuORtsb_Drucken()
    End Sub

#End Region

#Region " Web-Update"

    Private Sub tsbWebUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbWebUpdate.Click
        mnuORtsb_WebUpdate()
    End Sub

#End Region

#Region "Barometer"
    Private Sub tsbBarometer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBarometer.Click
        mnuORtsb_Barometer()

    End Sub
#End Region

#Region "Info"
    Private Sub tsbInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInfo.Click

        ' Layout is suspended while the modal About dialog is open and resumed once it closes.
        Me.SuspendLayout()
        frmAbout.ShowDialog()
        Me.ResumeLayout()

    End Sub

#End Region

#End Region

#Region "Honorartafel"

#Region "Button"

    Private Sub tsbExportToExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExportToExcel.Click
        ' Both exports are handled entirely by MyHonorarberechnung; nothing on the form is
        ' refreshed afterwards.
        MyHonorarberechnung.ExportToExcel()
    End Sub

    Private Sub tsbExportToWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExportToWord.Click
        MyHonorarberechnung.ExportToWord()
    End Sub

#End Region

#Region "ComboBox"
    Private Sub cbxParargraph_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxParargraph.SelectedIndexChanged
        ' The guard keeps the resets below from running when the combo box is filled or set during
        ' loading, which would overwrite the loaded zone, rate, ratings and base amount.
        If MyHonorarberechnung.LoadingInProgress = False Then
            'Die Werte für die Leistungsphasen werden in Abhängigkeit von der Auflage neu berechnet

            MyHonorarberechnung.TafelCurrent = Me.cbxParargraph.SelectedIndex
            ' The combo box position is used directly as the index into Honorartafeln. The items
            ' must therefore be in the same order as Honorartafeln, which is how the edition
            ' handlers fill them.
            MyHonorartafel = MyHonorarberechnung.Honorartafeln(MyHonorarberechnung.TafelCurrent)

            Dim honorarzone As HoaiLib.Honorarzone

            'Inhalt der Honorarzonencombobox neu laden
            Me.cbxHonorarzone.Items.Clear()
            ' The zone list is rebuilt from the new table, so its positions match the indices of
            ' MyHonorartafel.Zonen.
            For Each honorarzone In MyHonorartafel.Zonen
                Me.cbxHonorarzone.Items.Add(honorarzone.Zone)
            Next


            'Honorarzone auf Zone 1 setzen
            cbxHonorarzone.SelectedIndex = 0
            ' Setting both selections raises cbxHonorarzone_SelectedIndexChanged and
            ' cbxHonorarsatz_SelectedIndexChanged, which write Zone and HonorarsatzIndex of the
            ' new table and redraw. The zone list needs at least one entry for position 0 to
            ' exist.
            cbxhonorarsatz.SelectedIndex = 0

            Dim honorartafel As HoaiLib.Honorartafel

            For Each honorartafel In MyHonorarberechnung.Honorartafeln
                ' The adjustment choice is reset on every table, not only on the one just
                ' selected.
                honorartafel.FortschreibungGewaehlt = 0
            Next

            Dim item As HoaiLib.Leistungsphase

            'liste der Leistungsphasen auf Standardwerte zurücksetzen
            For Each item In MyHonorartafel.Leistungsphasen
                ' Every phase starts at its maximum rating, so column 2 and column 4 show the same
                ' value after a table change.
                item.Bewertung = item.BewertungMax
            Next


            'auffüllen der Datagrid view
            MyHonorartafel.LeistungsbildSub = False

            Dim intRow As Short = 0
            ' The grid is filled for exactly nine rows, 0 to 8, and needs at least that many rows.
            ' Phases beyond the ninth are not shown, and rows without a phase are blanked; for
            ' example, with 7 phases, rows 7 and 8 become empty. Column 0 shows the one-based
            ' phase number, intRow + 1.
            For intRow = 0 To 8
                If MyHonorartafel.Leistungsphasen.Count > intRow Then
                    Me.dgvLeistungsphasen.Item(0, intRow).Value = intRow + 1
                    Me.dgvLeistungsphasen.Item(1, intRow).Value = MyHonorartafel.Leistungsphasen(intRow).Bezeichnung
                    Me.dgvLeistungsphasen.Item(2, intRow).Value = MyHonorartafel.Leistungsphasen(intRow).Bewertung
                    Me.dgvLeistungsphasen.Item(3, intRow).Value = "von"
                    Me.dgvLeistungsphasen.Item(4, intRow).Value = MyHonorartafel.Leistungsphasen(intRow).BewertungMax
                    ' Column 5 is the phase's share of Grundhonorar; for example, Bewertung 25
                    ' with Grundhonorar 10000 gives 25 / 100 * 10000 = 2500. It is formatted with
                    ' a thousands separator and two decimals in the current culture, and Waehrung
                    ' is appended directly with no space.
                    dgvLeistungsphasen.Item(5, intRow).Value = Format(MyHonorartafel.Leistungsphasen(intRow).Bewertung / 100 * MyHonorarberechnung.Honorartafeln(MyHonorarberechnung.TafelCurrent).Grundhonorar, "#,##0.00") & MyHonorarberechnung.Honorartafeln(MyHonorarberechnung.TafelCurrent).Waehrung
                Else
                    Me.dgvLeistungsphasen.Item(0, intRow).Value = ""
                    Me.dgvLeistungsphasen.Item(1, intRow).Value = ""
                    Me.dgvLeistungsphasen.Item(2, intRow).Value = ""
                    Me.dgvLeistungsphasen.Item(3, intRow).Value = ""
                    Me.dgvLeistungsphasen.Item(4, intRow).Value = ""
                    Me.dgvLeistungsphasen.Item(5, intRow).Value = ""
                End If
            Next

            'Eingangsangabe bei Wechsel der Anpassung auf Standardwerte setzen
            With MyHonorartafel
                ' The default base amount is column 0 of the first fee row of the selected
                ' edition. For the editions before 1991 the previous value is kept.
                Select Case .AusgabeGewaehlt
                    Case enumAusgabe.HOAI2009 : .Eingangsangabe = .Honorarzeilen2009(0).Spalte0
                    Case enumAusgabe.HOAI2002 : .Eingangsangabe = .Honorarzeilen2002(0).Spalte0
                    Case enumAusgabe.HOAI1996 : .Eingangsangabe = .Honorarzeilen1996(0).Spalte0
                    Case enumAusgabe.HOAI1991 : .Eingangsangabe = .Honorarzeilen1991(0).Spalte0
                    Case enumAusgabe.HOAI1988
                    Case enumAusgabe.HOAI1985
                    Case enumAusgabe.HOAI1977
                    Case enumAusgabe.HOAI1971
                End Select

                'von DM nach Euro umrechnen
                If .AusgabeGewaehlt < enumAusgabe.HOAI2002 And .EuroStattDM Then
                    ' Converts DM to Euro by dividing by 1.95583; for example, 100000 becomes
                    ' about 51129.19. The test relies on the enum order, covering editions whose
                    ' value is below HOAI2002, and it uses the table's own AusgabeGewaehlt and
                    ' EuroStattDM.
                    .Eingangsangabe /= 1.95583
                End If
            End With


            'all Tafel Leistungsbilder Flag wider zurücksetzen
            For Each honorartafel In MyHonorarberechnung.Honorartafeln
                ' The Umbau and Wiederholungen flags and their user values are cleared on all
                ' tables, so no table keeps a surcharge from before the switch.
                honorartafel.Umbau = False
                honorartafel.UmbauUser = 0
                honorartafel.Wiederholungen = False
                honorartafel.WiederholungUser = 0
            Next

            ' A single redraw after all resets shows the new table with its default values.
            MyRechnerForm.ReDraw(False)
        End If
    End Sub

    Private Sub cbxHonorarzone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxHonorarzone.SelectedIndexChanged
        If MyHonorarberechnung.LoadingInProgress = False Then
            ' The zero-based position is stored directly as Zone, which relies on the list order
            ' matching MyHonorartafel.Zonen as filled in cbxParargraph_SelectedIndexChanged.
            MyHonorartafel.Zone = cbxHonorarzone.SelectedIndex
            MyRechnerForm.ReDraw(False)
        End If
    End Sub

    Private Sub cbxHonorarsatz_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxhonorarsatz.SelectedIndexChanged
        If MyHonorarberechnung.LoadingInProgress = False Then
            ' The zero-based position is stored as HonorarsatzIndex, under the same loading guard
            ' as the zone handler.
            MyHonorartafel.HonorarsatzIndex = cbxhonorarsatz.SelectedIndex
            MyRechnerForm.ReDraw(False)
        End If
    End Sub
#End Region

#Region "TextBox"


    Private Sub txtHonorarsatz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHonorarsatz.Validated
        ' The text is a percentage and is stored as a fraction; for example, "35" becomes 0.35.
        ' The value is assigned only when it differs, but the redraw runs every time focus leaves
        ' the field after validation.
        If MyHonorartafel.Honorarsatz <> GetValFromString(Me.txtHonorarsatz.Text) / 100 Then
            MyHonorartafel.Honorarsatz = GetValFromString(Me.txtHonorarsatz.Text) / 100
        End If
        MyRechnerForm.ReDraw(False)

    End Sub
    Private Sub txtHonorarsatz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHonorarsatz.KeyPress

        ' Ctrl+C (3) and Ctrl+V (22) pass unchanged so copying and pasting work. Pasted text is
        ' not filtered here; it is only parsed later by GetValFromString.
        Select Case Asc(e.KeyChar)
            Case 3, 22
                'copy and paste ausführen
            Case Else
                ' A typed point is turned into a comma, so both keys enter the decimal separator.
                If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

                'Backspace, Komma und Ziffern zulassen, alles andere blocken
                Select Case Asc(e.KeyChar)
                    Case 8, 44, 48 To 57
                    Case Else
                        ' Handled = True suppresses the character, and this includes Enter (13).
                        ' The Enter branch below still runs, because it tests KeyChar, not
                        ' Handled.
                        e.Handled = True
                End Select

                'pürfen ob die Zeichenkette vollständig markiert ist und ersetzt wird dh kein text mehr übrig bleibt
                'wenn eine Zeichenkette übrig bleibt, darf kein Komma mehr eingegeben werden
                If Len(Me.txtHonorarsatz.Text) <> Me.txtHonorarsatz.SelectionLength Then
                    ' With "12,5" in the box and nothing selected, InStr returns 3 (comparing with
                    ' Nothing means comparing with 0), so a second comma is replaced by Chr(0).
                    ' When the whole text is selected, the lengths are equal and a comma is
                    ' accepted, since it replaces everything.
                    If Asc(e.KeyChar) = 44 And InStr(Me.txtHonorarsatz.Text, ",") <> Nothing Then
                        e.KeyChar = Chr(0)
                    End If
                End If

                'E-Berechnung bei Return ausführen, wenn auch um Eiengabetaste Enter von der Form abgefangen wird
                If Asc(e.KeyChar) = 13 Then
                    e.KeyChar = Chr(0)
                    ' Enter applies the value at once, the same way as leaving the field. It then
                    ' selects all text so the next entry replaces it.
                    If MyHonorartafel.Honorarsatz <> GetValFromString(Me.txtHonorarsatz.Text) / 100 Then
                        MyHonorartafel.Honorarsatz = GetValFromString(Me.txtHonorarsatz.Text) / 100
                    End If
                    MyRechnerForm.ReDraw(False)
                    Me.txtHonorarsatz.SelectAll()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Filters keys the same way as txtHonorarsatz_KeyPress. The only difference is that the parsed
    ''' value is stored as entered, with no division by 100.
    ''' </summary>
    Private Sub txtEingangsangabe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEingangsangabe.KeyPress
        Select Case Asc(e.KeyChar)
            Case 3, 22
                'copy and paste ausführen
            Case Else
                If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

                'Backspace, Komma und Ziffern zulassen, alles andere blocken
                Select Case Asc(e.KeyChar)
                    Case 8, 44, 48 To 57
                    Case Else
                        e.Handled = True
                End Select

                'pürfen ob die Zeichenkette vollständig markiert ist und ersetzt wird dh kein text mehr übrig bleibt
                'wenn eine Zeichenkette übrig bleibt, darf kein Komma mehr eingegeben werden
                If Len(Me.txtEingangsangabe.Text) <> Me.txtEingangsangabe.SelectionLength Then
                    If Asc(e.KeyChar) = 44 And InStr(Me.txtEingangsangabe.Text, ",") <> Nothing Then
                        e.KeyChar = Chr(0)
                    End If
                End If

                'E-Berechnung bei Return ausführen, wenn auch um Eiengabetaste Enter von der Form abgefangen wird
                If Asc(e.KeyChar) = 13 Then
                    e.KeyChar = Chr(0)
                    ' The value is an absolute base amount; for example, "250000" is stored as
                    ' 250000.
                    If MyHonorartafel.Eingangsangabe <> GetValFromString(Me.txtEingangsangabe.Text) Then
                        MyHonorartafel.Eingangsangabe = GetValFromString(Me.txtEingangsangabe.Text)
                    End If
                    MyRechnerForm.ReDraw(False)
                    Me.txtEingangsangabe.SelectAll()
                End If
        End Select

    End Sub
    Private Sub txtEingangsangabe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEingangsangabe.Validated
        ' Applies the value when focus leaves, redraws even when the value is unchanged, and
        ' selects all text for the next entry.
        If MyHonorartafel.Eingangsangabe <> GetValFromString(Me.txtEingangsangabe.Text) Then
            MyHonorartafel.Eingangsangabe = GetValFromString(Me.txtEingangsangabe.Text)
        End If
        MyRechnerForm.ReDraw(False)
        Me.txtEingangsangabe.SelectAll()
    End Sub

#End Region

#Region "DatagridView"
    Private Sub dgvLeistungsphasen_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLeistungsphasen.CellClick
        ' RowIndex -1 is a click on the column header, which is ignored. A click in any other
        ' column moves the current cell to column 2, the rating, so clicking anywhere on a row
        ' edits its rating.
        If e.RowIndex > -1 Then
            If e.ColumnIndex <> 2 Then
                dgvLeistungsphasen.CurrentCell = dgvLeistungsphasen.Rows(e.RowIndex).Cells(2)
            End If
        End If
    End Sub

    Private Sub dgvLeistungsphasen_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLeistungsphasen.CellEnter
        ' BeginEdit(True) selects the cell's whole content, so typing replaces the old rating
        ' instead of adding to it.
        dgvLeistungsphasen.BeginEdit(True)
    End Sub

    Private Sub dgvLeistungsphasen_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLeistungsphasen.CellEndEdit
        ' Text that is no number, such as an empty cell or a lone comma, is set to 0 first,
        ' because converting it to Double with CType throws.
        If Not IsNumeric(dgvLeistungsphasen.CurrentCell.Value) Then
            dgvLeistungsphasen.CurrentCell.Value = 0
        End If
        ' The grid row maps to the Leistungsphasen index, matching how the rows are filled in
        ' cbxParargraph_SelectedIndexChanged. A row that was blanked while its edit was open (a
        ' calculation with fewer phases opened meanwhile) has no phase to rate.
        If dgvLeistungsphasen.CurrentCellAddress.Y < MyHonorartafel.Leistungsphasen.Count Then
            ' For example, typing "abc" leaves 0 in the cell, so the phase gets Bewertung 0. CType
            ' converts the cell text using the current culture's decimal separator.
            MyHonorartafel.Leistungsphasen(dgvLeistungsphasen.CurrentCellAddress.Y).Bewertung = CType(dgvLeistungsphasen.CurrentCell.Value, Double)
        End If
        ' The redraw runs after every edit, including rows without a phase, so the display always
        ' matches the ratings in MyHonorartafel.
        MyRechnerForm.ReDraw(False)
    End Sub

#End Region

#End Region

#End Region

End Class
