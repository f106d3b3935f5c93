''' <summary>
''' Keeps a main-window calculator layout in step with the current fee calculation: it owns six
''' collapsible sections and drives the frmMain form from the data in Standard.MyHonorarberechnung
''' and Standard.MyHonorartafel. A display factor set on this class is pushed down to every section
''' and multiplies every fixed width, height and label anchor written to the form. AusblendenGesamt
''' and EinblendenGesamt collapse or expand all sections, restack their group boxes and then size
''' the window through Hoehe, which also shows or hides the lower controls. ReDraw copies the
''' model's state into menus, combo boxes, the phase grid, text boxes and status strip, and must run
''' after the model changes for the form to show it.
''' </summary>
Public Class RechnerForm

    ''' <summary>
    ''' Unscaled width as last stored; Breite multiplies it by the display factor only when read.
    ''' </summary>
    Private mBreite As Double
    Private mDemo As Boolean
    Private mShowFrameSummery As Boolean
    ''' <summary>
    ''' Starts at 0 like any Double field until DarstellungsFaktor is assigned, so every scaled size
    ''' and position computed here is 0 before then.
    ''' </summary>
    Private mDarstellungsFaktor As Double

    ''' <summary>
    ''' Section order is an invariant: ReDraw reads entries 0 to 5 by position to fill the six
    ''' result labels, so any reordering here must be matched there.
    ''' </summary>
    Public RechnerTeilformen As List(Of RechnerTeilform)

    Public Sub New()

        ' Each section gets its own list position as its last argument, which later comes back
        ' through Index when it is collapsed or expanded; all six start with True as the fourth
        ' argument.
        RechnerTeilformen = New List(Of RechnerTeilform)
        RechnerTeilformen.Add(New RechnerTeilform("Honorartafel", 20, 45, True, 0))
        RechnerTeilformen.Add(New RechnerTeilform("Grundhonorar", 20, 85, True, 1))
        RechnerTeilformen.Add(New RechnerTeilform("Leistungsphasen", 20, 230, True, 2))
        RechnerTeilformen.Add(New RechnerTeilform("Erhoehungen", 20, 95, True, 3))
        RechnerTeilformen.Add(New RechnerTeilform("Sonstiges", 20, 95, True, 4))
        RechnerTeilformen.Add(New RechnerTeilform("Gesamthonorar", 20, 95, True, 5))
    End Sub

    ''' <summary>
    ''' Scaled width: with 455 stored and a factor of 1.25 the getter returns 568.75; the setter
    ''' stores the value unscaled, so reading back differs from what was written unless the factor
    ''' is 1.
    ''' </summary>
    Public Property Breite() As Double
        Get
            Return (mBreite * Me.DarstellungsFaktor)
        End Get
        Set(ByVal Wert As Double)
            mBreite = Wert
        End Set
    End Property

    Public Property Demo() As Boolean
        Get
            Return mDemo
        End Get
        Set(ByVal Wert As Boolean)
            mDemo = Wert
        End Set
    End Property

    ''' <summary>
    ''' Setting the flag also forwards it to every section, so the sections and this class always
    ''' hold the same value after a set.
    ''' </summary>
    Public Property ShowFrameSummery() As Boolean
        Get
            Return mShowFrameSummery
        End Get
        Set(ByVal Wert As Boolean)
            mShowFrameSummery = Wert

            For Each Teilform As RechnerTeilform In RechnerTeilformen
                Teilform.ShowFrameSummery = Wert
            Next

        End Set
    End Property

    ''' <summary>
    ''' Computes the window height and, as a side effect, shows or hides the barometer detail
    ''' controls on frmMain, so reading it changes the form.
    ''' </summary>
    Public ReadOnly Property Hoehe() As Long
        Get

            Dim ret As Long

            For Each Teilform As RechnerTeilform In RechnerTeilformen
                ' First pass totals the expanded height of every section regardless of its current
                ' state.
                ret += Teilform.Hoehe_max
            Next

            ' Subtracts that total from the scaled base height, leaving the fixed space outside
            ' the sections; the Double product is rounded back to Long on assignment.
            ret = 785 * Me.DarstellungsFaktor - ret

            ' Second pass adds back each section at its actual height, so the result is the base
            ' height reduced by max minus min for every collapsed section. Example with factor 1
            ' and all sections expanded: 785 - 645 + 645 = 785; collapsing one section of max 230
            ' and min 20 gives 575.
            For Each Teilform As RechnerTeilform In RechnerTeilformen
                Select Case Teilform.Eingeblendet

                    Case False
                        ret += Teilform.Hoehe_min

                    Case True
                        ret += Teilform.Hoehe_max
                End Select
            Next

            ' Below 400 the window is too short for the difference and surcharge rows, so all
            ' twelve controls are hidden; at 400 or more they are all shown again.
            If ret < 400 Then
                With frmMain
                    .PictureBox2.Visible = False
                    .Label17.Visible = False
                    .TextBox1.Visible = False
                    .lblZuschlag01.Visible = False
                    .lblZuschlag02.Visible = False
                    .lblZuschlag03.Visible = False
                    .lblzuschlag04.Visible = False
                    .lblDifferenz01.Visible = False
                    .lblDifferenz02.Visible = False
                    .lblDifferenz03.Visible = False
                    .lblDifferenz04.Visible = False
                    .Label27.Visible = False
                End With
            Else
                With frmMain
                    .PictureBox2.Visible = True
                    .Label17.Visible = True
                    .TextBox1.Visible = True
                    .lblZuschlag01.Visible = True
                    .lblZuschlag02.Visible = True
                    .lblZuschlag03.Visible = True
                    .lblzuschlag04.Visible = True
                    .lblDifferenz01.Visible = True
                    .lblDifferenz02.Visible = True
                    .lblDifferenz03.Visible = True
                    .lblDifferenz04.Visible = True
                    .Label27.Visible = True
                End With
            End If


            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Collapses every section, then restacks the group boxes and resizes the window; the steps
    ''' must run in this order because the stacking reads the heights the collapse has just set.
    ''' </summary>
    Public Sub AusblendenGesamt()

        For Each Teilform As RechnerTeilform In RechnerTeilformen
            ' Each section is passed its own Index, which it received from its list position in
            ' the constructor.
            Teilform.Ausblenden(Teilform.Index)
        Next

        With frmMain
            ' Boxes are stacked top to bottom with a 5-pixel gap: each Top is the previous box's
            ' Top plus Height plus 5, e.g. a first box at 5 with height 40 puts the next one at
            ' 50, so these assignments cannot be reordered.
            .gbxHonorartafel.Top = 5
            .gbxGrundhonorar.Top = .gbxHonorartafel.Top + .gbxHonorartafel.Height + 5
            .gbxLeistungsphasen.Top = .gbxGrundhonorar.Top + .gbxGrundhonorar.Height + 5
            .gbxErhoehungen.Top = .gbxLeistungsphasen.Top + .gbxLeistungsphasen.Height + 5
            .gbxSonstiges.Top = .gbxErhoehungen.Top + .gbxErhoehungen.Height + 5
            .gbxGesamthonorar.Top = .gbxSonstiges.Top + .gbxSonstiges.Height + 5
            ' Height is read through MyRechnerForm, which also toggles the lower detail controls
            ' depending on whether the result reaches 400.
            .Height = MyRechnerForm.Hoehe
        End With

    End Sub

    ''' <summary>
    ''' Mirror of AusblendenGesamt: expands every section, restacks the same group boxes with the
    ''' same 5-pixel gaps and resizes the window from Hoehe.
    ''' </summary>
    Public Sub EinblendenGesamt()
        For Each Teilform As RechnerTeilform In RechnerTeilformen
            Teilform.Einblenden(Teilform.Index)
        Next

        With frmMain
            .gbxHonorartafel.Top = 5
            .gbxGrundhonorar.Top = .gbxHonorartafel.Top + .gbxHonorartafel.Height + 5
            .gbxLeistungsphasen.Top = .gbxGrundhonorar.Top + .gbxGrundhonorar.Height + 5
            .gbxErhoehungen.Top = .gbxLeistungsphasen.Top + .gbxLeistungsphasen.Height + 5
            .gbxSonstiges.Top = .gbxErhoehungen.Top + .gbxErhoehungen.Height + 5
            .gbxGesamthonorar.Top = .gbxSonstiges.Top + .gbxSonstiges.Height + 5
            .Height = MyRechnerForm.Hoehe
        End With
    End Sub


    ''' <summary>
    ''' Opens the barometer pane and widens the window to 635 scaled units, e.g. 762 at factor 1.2;
    ''' the menu item and toolbar button are checked together so both reflect the pane state.
    ''' </summary>
    Public Sub BarometerShow()
        With frmMain
            .SplitContainer1.Panel2Collapsed = False
            .Width = 635 * Me.DarstellungsFaktor
            .BarometerToolStripMenuItem.Checked = True
            .tsbBarometer.Checked = True
        End With
    End Sub

    ''' <summary>
    ''' Collapses the barometer pane and narrows the window to 455 scaled units, e.g. 546 at factor
    ''' 1.2, clearing both check marks.
    ''' </summary>
    Public Sub BarometerHide()
        With frmMain
            .SplitContainer1.Panel2Collapsed = True
            .Width = 455 * Me.DarstellungsFaktor
            .BarometerToolStripMenuItem.Checked = False
            .tsbBarometer.Checked = False
        End With
    End Sub

    ''' <summary>
    ''' Setting the factor forwards it to every section so their own sizes scale in step with the
    ''' positions this class computes.
    ''' </summary>
    Public Property DarstellungsFaktor() As Double
        Get
            Return mDarstellungsFaktor
        End Get
        Set(ByVal value As Double)
            mDarstellungsFaktor = value
            For Each Teilform As RechnerTeilform In RechnerTeilformen
                Teilform.DarstellungsFaktor = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Pulls all displayed values from the shared calculation objects into frmMain; LoadFromFile
    ''' also rebuilds the combo box lists, which is needed after a different calculation has been
    ''' loaded.
    ''' </summary>
    Public Sub ReDraw(Optional ByVal LoadFromFile As Boolean = False)

        With frmMain

            ' Layout is suspended for the whole refresh and resumed at the end so the many size
            ' and position changes below are applied in one pass.
            .SuspendLayout()

            ' Each section is redrawn in its current state, passing True as the extra argument
            ' that AusblendenGesamt and EinblendenGesamt do not pass.
            For Each Teilform As RechnerTeilform In RechnerTeilformen
                Select Case Teilform.Eingeblendet
                    Case False
                        Teilform.Ausblenden(Teilform.Index, True)
                    Case True
                        Teilform.Einblenden(Teilform.Index, True)
                End Select
            Next


            ' Exactly one edition menu entry is checked and the window title names the selected
            ' edition; an edition value not listed leaves menus and title unchanged.
            Select Case Standard.MyHonorarberechnung.AusgabeGewaehlt

                Case enumAusgabe.HOAI2009
                    .mnu2009.Checked = True
                    .mnu2002.Checked = False
                    .mnu1996.Checked = False
                    .mnu1991.Checked = False
                    .mnu1988.Checked = False
                    .mnu1985.Checked = False
                    .mnu1977.Checked = False
                    .mnu1971.Checked = False
                    .Text = "HOAI-Honorarrechner 3.0, HOAI 2009"

                Case enumAusgabe.HOAI2002
                    .mnu2009.Checked = False
                    .mnu2002.Checked = True
                    .mnu1996.Checked = False
                    .mnu1991.Checked = False
                    .mnu1988.Checked = False
                    .mnu1985.Checked = False
                    .mnu1977.Checked = False
                    .mnu1971.Checked = False
                    .Text = "HOAI-Honorarrechner 3.0, HOAI 2002"

                Case enumAusgabe.HOAI1996
                    .mnu2009.Checked = False
                    .mnu2002.Checked = False
                    .mnu1996.Checked = True
                    .mnu1991.Checked = False
                    .mnu1988.Checked = False
                    .mnu1985.Checked = False
                    .mnu1977.Checked = False
                    .mnu1971.Checked = False
                    .Text = "HOAI-Honorarrechner 3.0, HOAI 1996"

                Case enumAusgabe.HOAI1991
                    .mnu2009.Checked = False
                    .mnu2002.Checked = False
                    .mnu1996.Checked = False
                    .mnu1991.Checked = True
                    .mnu1988.Checked = False
                    .mnu1985.Checked = False
                    .mnu1977.Checked = False
                    .mnu1971.Checked = False
                    .Text = "HOAI-Honorarrechner 3.0, HOAI 1991"

                Case enumAusgabe.HOAI1988
                    .mnu2009.Checked = False
                    .mnu2002.Checked = False
                    .mnu1996.Checked = False
                    .mnu1991.Checked = False
                    .mnu1988.Checked = True
                    .mnu1985.Checked = False
                    .mnu1977.Checked = False
                    .mnu1971.Checked = False
                    .Text = "HOAI-Honorarrechner 3.0, HOAI 1988"

                Case enumAusgabe.HOAI1985
                    .mnu2009.Checked = False
                    .mnu2002.Checked = False
                    .mnu1996.Checked = False
                    .mnu1991.Checked = False
                    .mnu1988.Checked = False
                    .mnu1985.Checked = True
                    .mnu1977.Checked = False
                    .mnu1971.Checked = False
                    .Text = "HOAI-Honorarrechner 3.0, HOAI 1985"

                Case enumAusgabe.HOAI1977
                    .mnu2009.Checked = False
                    .mnu2002.Checked = False
                    .mnu1996.Checked = False
                    .mnu1991.Checked = False
                    .mnu1988.Checked = False
                    .mnu1985.Checked = False
                    .mnu1977.Checked = True
                    .mnu1971.Checked = False
                    .Text = "HOAI-Honorarrechner 3.0, HOAI 1977"

                Case enumAusgabe.HOAI1971
                    .mnu2009.Checked = False
                    .mnu2002.Checked = False
                    .mnu1996.Checked = False
                    .mnu1991.Checked = False
                    .mnu1988.Checked = False
                    .mnu1985.Checked = False
                    .mnu1977.Checked = False
                    .mnu1971.Checked = True
                    .Text = "HOAI-Honorarrechner 3.0, HOAI 1971"

            End Select

            ' The two AHO menu entries exist only when the calculation allows AHO; their enabled
            ' state is set separately below.
            .mnuAHOi.Visible = Standard.MyHonorarberechnung.AllowAHO
            .mnuAHOh.Visible = Standard.MyHonorarberechnung.AllowAHO

            ' Extrapolation menus are usable only when the table's range is exceeded; then linear
            ' extrapolation is always enabled while the other methods follow the table's RifT, HIV
            ' and AHO flags, and one entry is checked to match the chosen method.
            If Standard.MyHonorartafel.HOAIUeberschritten Then
                .mnuLineareExtrapolation.Enabled = True
                .mnuRifT.Enabled = Standard.MyHonorartafel.RifT
                .mnuHIV.Enabled = Standard.MyHonorartafel.HIV
                .mnuAHOi.Enabled = Standard.MyHonorartafel.AHO
                .mnuAHOh.Enabled = Standard.MyHonorartafel.AHO

                Select Case Standard.MyHonorartafel.FortschreibungGewaehlt
                    Case enumFortschreibung.LinEx
                        .mnuLineareExtrapolation.Checked = True
                        .mnuRifT.Checked = False
                        .mnuHIV.Checked = False
                        .mnuAHOi.Checked = False
                        .mnuAHOh.Checked = False
                    Case enumFortschreibung.RifT
                        .mnuLineareExtrapolation.Checked = False
                        .mnuRifT.Checked = True
                        .mnuHIV.Checked = False
                        .mnuAHOi.Checked = False
                        .mnuAHOh.Checked = False
                    Case enumFortschreibung.AHOi
                        .mnuLineareExtrapolation.Checked = False
                        .mnuRifT.Checked = False
                        .mnuHIV.Checked = False
                        .mnuAHOi.Checked = True
                        .mnuAHOh.Checked = False
                    Case enumFortschreibung.AHOh
                        .mnuLineareExtrapolation.Checked = False
                        .mnuRifT.Checked = False
                        .mnuHIV.Checked = False
                        .mnuAHOi.Checked = False
                        .mnuAHOh.Checked = True
                    Case enumFortschreibung.HIVKom
                        .mnuLineareExtrapolation.Checked = False
                        .mnuRifT.Checked = False
                        .mnuHIV.Checked = True
                        .mnuAHOi.Checked = False
                        .mnuAHOh.Checked = False
                End Select
            Else
                .mnuLineareExtrapolation.Enabled = False
                .mnuRifT.Enabled = False
                .mnuHIV.Enabled = False
                .mnuAHOi.Enabled = False
                .mnuAHOh.Enabled = False
                .mnuLineareExtrapolation.Checked = False
                .mnuRifT.Checked = False
                .mnuHIV.Checked = False
                .mnuAHOi.Checked = False
                .mnuAHOh.Checked = False
            End If

            ' Rebuilds the paragraph list from all tables and the zone list from the current
            ' table; indexes are reset to 0 first and then overwritten from the model below.
            If LoadFromFile Then
                .cbxParargraph.Items.Clear()
                For Each honorartafel As HoaiLib.Honorartafel In Standard.MyHonorarberechnung.Honorartafeln
                    .cbxParargraph.Items.Add(honorartafel.Paragraph)
                Next
                .cbxParargraph.SelectedIndex = 0
                .cbxhonorarsatz.SelectedIndex = 0
                .cbxHonorarzone.Items.Clear()
                For Each Zone As HoaiLib.Honorarzone In Standard.MyHonorartafel.Zonen
                    .cbxHonorarzone.Items.Add(Zone.Zone)
                Next
            End If

            ' The paragraph selection must be set before the next line, which reads the service
            ' description of the table at the combo box's selected index.
            .cbxParargraph.SelectedIndex = Standard.MyHonorarberechnung.TafelCurrent
            .txtLeistungsbild.Text = Standard.MyHonorarberechnung.Honorartafeln(.cbxParargraph.SelectedIndex).Leistungsbild
            .cbxHonorarzone.SelectedIndex = Standard.MyHonorartafel.Zone
            .cbxhonorarsatz.SelectedIndex = Standard.MyHonorartafel.HonorarsatzIndex

            ' Only fee-rate entry 7 lets the user type a rate: the text box becomes editable,
            ' reachable by Tab and white; every other entry makes it read-only and grey.
            Select Case .cbxhonorarsatz.SelectedIndex
                Case 7
                    .txtHonorarsatz.ReadOnly = False
                    .txtHonorarsatz.TabStop = True
                    .txtHonorarsatz.BackColor = System.Drawing.SystemColors.Window
                Case Else
                    .txtHonorarsatz.ReadOnly = True
                    .txtHonorarsatz.TabStop = False
                    .txtHonorarsatz.BackColor = System.Drawing.SystemColors.Control
            End Select

            ' The stored rate is a fraction, so it is multiplied by 100 before formatting, e.g.
            ' 0.25 shows as 25.00 followed by the percent sign with locale separators.
            .txtHonorarsatz.Text = Format((Standard.MyHonorartafel.Honorarsatz * 100), "#,##0.00") & " %"

            .lblEingangswert.Text = Standard.MyHonorartafel.Eingangswert
            .txtEingangsangabe.Text = Format((Standard.MyHonorartafel.Eingangsangabe), "#,##0.00") & Standard.MyHonorartafel.Eingangseinheit

            .txtGrundhonorar.Text = Format((Standard.MyHonorartafel.Grundhonorar), "#,##0.00") & Standard.MyHonorartafel.Waehrung

            Dim i As Short

            ' The grid is filled for nine rows, 0 to 8, which assumes it has at least nine rows;
            ' rows past the table's phase count are blanked and made read-only.
            For i = 0 To 8
                If Standard.MyHonorartafel.Leistungsphasen.Count > i Then
                    ' Phase numbers are shown one-based, so row 0 shows 1.
                    .dgvLeistungsphasen(0, i).Value = i + 1
                    .dgvLeistungsphasen(1, i).Value = Standard.MyHonorartafel.Leistungsphasen(i).Bezeichnung
                    .dgvLeistungsphasen(2, i).Value = Standard.MyHonorartafel.Leistungsphasen(i).Bewertung
                    .dgvLeistungsphasen(3, i).Value = "von"
                    .dgvLeistungsphasen(4, i).Value = Format(Standard.MyHonorartafel.Leistungsphasen(i).BewertungMax, "#,##0.0")
                    ' Phase fee is the rating as a percentage of the base fee: rating 25 with a
                    ' base fee of 40000 gives 10,000.00 plus the currency text.
                    .dgvLeistungsphasen(5, i).Value = Format(((Standard.MyHonorartafel.Leistungsphasen(i).Bewertung / 100) * Standard.MyHonorartafel.Grundhonorar), "#,##0.00") & Standard.MyHonorartafel.Waehrung
                    .dgvLeistungsphasen.Rows(i).ReadOnly = False
                Else
                    .dgvLeistungsphasen(0, i).Value = ""
                    .dgvLeistungsphasen(1, i).Value = ""
                    .dgvLeistungsphasen(2, i).Value = ""
                    .dgvLeistungsphasen(3, i).Value = ""
                    .dgvLeistungsphasen(4, i).Value = ""
                    .dgvLeistungsphasen(5, i).Value = ""
                    .dgvLeistungsphasen.Rows(i).ReadOnly = True
                End If
            Next

            ' The sub-option radio buttons mirror the table's LeistungsbildSub flag: False selects
            ' the first, True the second.
            Select Case Standard.MyHonorartafel.LeistungsbildSub
                Case False
                    .optLeistungsbildSub1.Checked = True
                Case True
                    .optLeistungsbildSub2.Checked = True
            End Select

            .txtGesamtbewertung.Text = Format(Standard.MyHonorartafel.LeistungsphasenGesamtbewertung, "#,##0.0")
            ' The rated base fee is formatted with its own pattern and appended with +, which for
            ' two strings concatenates just like & elsewhere.
            .txtGrundhonorarBewertet.Text = Format((Standard.MyHonorartafel.GrundhonorarBewertet), "#,###0.00") + Standard.MyHonorartafel.Waehrung

            ' For the 2009 edition only table positions 2, 3, 6 and 17 offer the two sub-options,
            ' captioned from the table; all other tables hide them.
            If Standard.MyHonorarberechnung.AusgabeGewaehlt = enumAusgabe.HOAI2009 Then
                Select Case Standard.MyHonorarberechnung.TafelCurrent
                    Case 2, 3, 6, 17
                        .optLeistungsbildSub1.Visible = True
                        .optLeistungsbildSub2.Visible = True
                        .optLeistungsbildSub1.Text = Standard.MyHonorartafel.LeistungsbildSub1
                        .optLeistungsbildSub2.Text = Standard.MyHonorartafel.LeistungsbildSub2
                    Case Else
                        .optLeistungsbildSub1.Visible = False
                        .optLeistungsbildSub2.Visible = False
                End Select
            End If

            ' For editions that compare below HOAI2009 the sub-options belong to positions 0, 5, 6
            ' and 18 instead; editions at or above 2009 other than 2009 itself leave their
            ' visibility as it was.
            If Standard.MyHonorarberechnung.AusgabeGewaehlt < enumAusgabe.HOAI2009 Then
                Select Case Standard.MyHonorarberechnung.TafelCurrent
                    Case 0, 5, 6, 18
                        .optLeistungsbildSub1.Visible = True
                        .optLeistungsbildSub2.Visible = True
                        .optLeistungsbildSub1.Text = Standard.MyHonorartafel.LeistungsbildSub1
                        .optLeistungsbildSub2.Text = Standard.MyHonorartafel.LeistungsbildSub2
                    Case Else
                        .optLeistungsbildSub1.Visible = False
                        .optLeistungsbildSub2.Visible = False
                End Select
            End If

            .chkUmbauten.Checked = Standard.MyHonorartafel.Umbau
            .chkWiederholungen.Checked = Standard.MyHonorartafel.Wiederholungen

            ' The renovation rate box is editable, white and reachable by Tab only while its check
            ' box is ticked; otherwise it is read-only and grey.
            If .chkUmbauten.Checked = False Then
                .txtUmbauSatz.ReadOnly = True
                .txtUmbauSatz.BackColor = System.Drawing.SystemColors.Control
                .txtUmbauSatz.TabStop = False
            ElseIf .chkUmbauten.Checked = True Then
                .txtUmbauSatz.ReadOnly = False
                .txtUmbauSatz.BackColor = System.Drawing.SystemColors.Window
                .txtUmbauSatz.TabStop = True
            End If
            ' The percent sign in the pattern makes Format multiply by 100, so a stored 0.2 shows
            ' as 20.00 %.
            .txtUmbauSatz.Text = Format(Standard.MyHonorartafel.UmbauUser, "#,##0.00 %")
            .txtUmbauHonorar.Text = Format((Standard.MyHonorartafel.UmbauHonorar), "#,##0.00") & Standard.MyHonorartafel.Waehrung

            ' Same rule for the repetition rate: editable only while its check box is ticked.
            If .chkWiederholungen.Checked = False Then
                .txtWiederholungSatz.ReadOnly = True
                .txtWiederholungSatz.BackColor = System.Drawing.SystemColors.Control
                .txtWiederholungSatz.TabStop = False
            ElseIf .chkWiederholungen.Checked = True Then
                .txtWiederholungSatz.ReadOnly = False
                .txtWiederholungSatz.BackColor = System.Drawing.SystemColors.Window
                .txtWiederholungSatz.TabStop = True
            End If
            .txtWiederholungSatz.Text = Format(Standard.MyHonorartafel.WiederholungUser, "#,##0.00 %")
            .txtWiederholungHonorar.Text = Format((Standard.MyHonorartafel.WiederholungHonorar), "#,##0.00") & Standard.MyHonorartafel.Waehrung

            .txtGrundhonorarGemindert.Text = Format(Standard.MyHonorartafel.GrundhonorarGemindert, "#,##0.00") & Standard.MyHonorartafel.Waehrung
            .txtZwischensumme.Text = Format((Standard.MyHonorarberechnung.Zwischensumme), "#,##0.00") & Standard.MyHonorartafel.Waehrung

            .chkBesondereLeistungenNebenkostenwirksam.Checked = Standard.MyHonorarberechnung.BesondereLeistungenNebenkostenwirksam

            .txtBesondereLeistungen.Text = Format((Standard.MyHonorarberechnung.BesondereLeistungen), "#,##0.00") & Standard.MyHonorartafel.Waehrung

            ' The label names the base that incidental costs are applied to: the reduced base fee,
            ' or the subtotal when special services count toward incidental costs.
            If Not Standard.MyHonorarberechnung.BesondereLeistungenNebenkostenwirksam Then
                .lblNebenkosten.Text = "Nebenkosten auf : " & Format(Standard.MyHonorartafel.GrundhonorarGemindert, "#,##0.00") & Standard.MyHonorartafel.Waehrung
            ElseIf Standard.MyHonorarberechnung.BesondereLeistungenNebenkostenwirksam Then
                .lblNebenkosten.Text = "Nebenkosten auf : " & Format(Standard.MyHonorarberechnung.Zwischensumme, "#,##0.00") & Standard.MyHonorartafel.Waehrung
            End If

            ' Rates use the percent pattern, so they are stored as fractions, e.g. 0.19 shows as
            ' 19.00 %.
            .txtNebenkostensatz.Text = Format(Standard.MyHonorarberechnung.Nebenkostensatz, "#,##0.00 %")
            .txtNebenkosten.Text = Format(Standard.MyHonorarberechnung.Nebenkosten, "#,##0.00") & Standard.MyHonorartafel.Waehrung
            .txtZwischensumme.Text = Format((Standard.MyHonorarberechnung.Zwischensumme), "#,##0.00") & Standard.MyHonorartafel.Waehrung
            .txtNettohonorar.Text = Format((Standard.MyHonorarberechnung.Nettohonorar), "#,##0.00") & Standard.MyHonorartafel.Waehrung
            .txtMehrwertsteuersatz.Text = Format(Standard.MyHonorarberechnung.Mehrwertsteuersatz, "#,##0.00 %")
            .txtMehrwertsteuer.Text = Format((Standard.MyHonorarberechnung.Mehrwertsteuer), "#,##0.00") & Standard.MyHonorartafel.Waehrung
            .txtBruttohonorar.Text = Format((Standard.MyHonorarberechnung.Bruttohonorar), "#,##0.00") & Standard.MyHonorartafel.Waehrung

            ' Section result texts are read by list position, relying on the constructor's order
            ' of the six sections.
            .lblHonorartafel.Text = RechnerTeilformen(0).Ergebnistext
            .lblGrundhonorar.Text = RechnerTeilformen(1).Ergebnistext
            .lblLeistungsphasen.Text = RechnerTeilformen(2).Ergebnistext
            .lblErhoehung.Text = RechnerTeilformen(3).Ergebnistext
            .lblSonstiges.Text = RechnerTeilformen(4).Ergebnistext
            .lblGesamthonorar.Text = RechnerTeilformen(5).Ergebnistext

            ' Each result label is right-aligned to a scaled edge of 428: Left is the edge minus
            ' the label width, so at factor 1 a label 100 wide starts at 328 and ends at 428.
            .lblHonorartafel.Left = (428 * Me.DarstellungsFaktor) - .lblHonorartafel.Width
            .lblGrundhonorar.Left = (428 * Me.DarstellungsFaktor) - .lblGrundhonorar.Width
            .lblLeistungsphasen.Left = (428 * Me.DarstellungsFaktor) - .lblLeistungsphasen.Width
            .lblErhoehung.Left = (428 * Me.DarstellungsFaktor) - .lblErhoehung.Width
            .lblSonstiges.Left = (428 * Me.DarstellungsFaktor) - .lblSonstiges.Width
            .lblGesamthonorar.Left = (428 * Me.DarstellungsFaktor) - .lblGesamthonorar.Width

            ' Without a file name a fixed placeholder text is shown; otherwise the label shows the
            ' part after the last backslash and the tooltip shows the full path.
            If Standard.MyHonorarberechnung.UserFileName = "" Then
                .tsslFileName.Text = "www.honorarrechner.example"
                .tsslFileName.ToolTipText = "www.honorarrechner.example"
            Else
                ' Example: for C:\Daten\Projekt.hoa the length is 20 and the last backslash is at
                ' 9, so Right takes 11 characters, giving Projekt.hoa; a name with no backslash is
                ' shown whole because InStrRev returns 0.
                .tsslFileName.Text = Microsoft.VisualBasic.Right(Standard.MyHonorarberechnung.UserFileName, Len(Standard.MyHonorarberechnung.UserFileName) - InStrRev(Standard.MyHonorarberechnung.UserFileName, "\"))
                .tsslFileName.ToolTipText = Standard.MyHonorarberechnung.UserFileName
            End If

            ' Without AHO the two AHO panels are hidden and the file name panel widens to 295
            ' scaled units to fill their space; with AHO it shrinks to 165 and the panels are
            ' enabled only if the table supports AHO.
            If Standard.MyHonorarberechnung.AllowAHO = False Then
                .tsslAHOi.Visible = False
                .tsslAHOh.Visible = False
                .tsslFileName.Width = 295 * DarstellungsFaktor
            Else
                .tsslAHOi.Visible = True
                .tsslAHOh.Visible = True
                .tsslFileName.Width = 165 * DarstellungsFaktor
                If Standard.MyHonorartafel.AHO = True Then
                    .tsslAHOi.Enabled = True
                    .tsslAHOh.Enabled = True
                Else
                    .tsslAHOi.Enabled = False
                    .tsslAHOh.Enabled = False
                End If
            End If

            ' RifT and HIV status panels are enabled according to the table's flags, independent
            ' of whether the range is exceeded.
            If Standard.MyHonorartafel.RifT = True Then
                .tsslRifT.Enabled = True
            Else
                .tsslRifT.Enabled = False
            End If
            If Standard.MyHonorartafel.HIV = True Then
                .tsstHIVKom.Enabled = True
            Else
                .tsstHIVKom.Enabled = False
            End If

            ' The check mark image marks the chosen extrapolation method in the status strip;
            ' linear extrapolation has no panel there, so it falls to Case Else and clears every
            ' image.
            Select Case Standard.MyHonorartafel.FortschreibungGewaehlt
                Case enumFortschreibung.RifT
                    .tsslAHOi.Image = Nothing
                    .tsslAHOh.Image = Nothing
                    .tsslRifT.Image = My.Resources.checkok
                    .tsstHIVKom.Image = Nothing
                Case enumFortschreibung.AHOi
                    .tsslAHOi.Image = My.Resources.checkok
                    .tsslAHOh.Image = Nothing
                    .tsslRifT.Image = Nothing
                    .tsstHIVKom.Image = Nothing
                Case enumFortschreibung.AHOh
                    .tsslAHOi.Image = Nothing
                    .tsslAHOh.Image = My.Resources.checkok
                    .tsslRifT.Image = Nothing
                    .tsstHIVKom.Image = Nothing
                Case enumFortschreibung.HIVKom
                    .tsslAHOi.Image = Nothing
                    .tsslAHOh.Image = Nothing
                    .tsslRifT.Image = Nothing
                    .tsstHIVKom.Image = My.Resources.checkok
                Case Else
                    .tsslAHOi.Image = Nothing
                    .tsslAHOh.Image = Nothing
                    .tsslRifT.Image = Nothing
                    .tsstHIVKom.Image = Nothing
            End Select

            ' Barometer difference is shown in red when negative and green otherwise, so zero
            ' counts as green.
            .txtBarometer.Text = Format(Standard.MyHonorarberechnung.BarometerDifferenzWert, "#,##0.00") & Standard.MyHonorartafel.Waehrung
            If Standard.MyHonorarberechnung.BarometerDifferenzWert < 0 Then
                .txtBarometer.ForeColor = System.Drawing.Color.Red
            Else
                .txtBarometer.ForeColor = System.Drawing.Color.Green
            End If
            ' Surcharge labels show the amount in the table's input unit followed by an ellipsis
            ' and are right-aligned to a scaled edge of 90.
            .lblZuschlag01.Text = Format((Standard.MyHonorarberechnung.Zuschlag_01), "#,##0.00") & Standard.MyHonorartafel.Eingangseinheit & " ..."
            .lblZuschlag02.Text = Format((Standard.MyHonorarberechnung.Zuschlag_02), "#,##0.00") & Standard.MyHonorartafel.Eingangseinheit & " ..."
            .lblZuschlag03.Text = Format((Standard.MyHonorarberechnung.Zuschlag_03), "#,##0.00") & Standard.MyHonorartafel.Eingangseinheit & " ..."
            .lblzuschlag04.Text = Format((Standard.MyHonorarberechnung.Zuschlag_04), "#,##0.00") & Standard.MyHonorartafel.Eingangseinheit & " ..."
            .lblZuschlag01.Left = 90 * DarstellungsFaktor - .lblZuschlag01.Width
            .lblZuschlag02.Left = 90 * DarstellungsFaktor - .lblZuschlag02.Width
            .lblZuschlag03.Left = 90 * DarstellungsFaktor - .lblZuschlag03.Width
            .lblzuschlag04.Left = 90 * DarstellungsFaktor - .lblzuschlag04.Width

            ' Difference labels take the model values directly, without formatting here, and are
            ' right-aligned to a scaled edge of 160.
            .lblDifferenz01.Text = Standard.MyHonorarberechnung.DifferenzHonorar_01
            .lblDifferenz02.Text = Standard.MyHonorarberechnung.DifferenzHonorar_02
            .lblDifferenz03.Text = Standard.MyHonorarberechnung.DifferenzHonorar_03
            .lblDifferenz04.Text = Standard.MyHonorarberechnung.DifferenzHonorar_04
            .lblDifferenz01.Left = 160 * DarstellungsFaktor - .lblDifferenz01.Width
            .lblDifferenz02.Left = 160 * DarstellungsFaktor - .lblDifferenz02.Width
            .lblDifferenz03.Left = 160 * DarstellungsFaktor - .lblDifferenz03.Width
            .lblDifferenz04.Left = 160 * DarstellungsFaktor - .lblDifferenz04.Width

            ' Applies all layout changes made since SuspendLayout at the top of the method.
            .ResumeLayout()

        End With
    End Sub

End Class
