''' <summary>
''' Drives one collapsible section of the calculator window frmMain, chosen by a number from 0 to 5.
''' Each instance holds the section's collapsed and expanded heights, a display scale factor and
''' whether the section is shown. Ausblenden collapses the section's group box to the minimum
''' height, disables its inputs, sets the toggle picture to the plus image and can show a one-line
''' summary from Ergebnistext. Einblenden reverses this with the maximum height and the minus image.
''' Both can then restack all six group boxes and resize the form; summaries read the shared
''' MyHonorartafel and MyHonorarberechnung from Standard, so those must be populated first.
''' </summary>
Public Class RechnerTeilform

    Private mBezeichnung As String
    Private mEingeblendet As Boolean
    ''' <summary>
    ''' Heights are kept unscaled as passed in; the properties below multiply them by
    ''' mDarstellungsfaktor on every read.
    ''' </summary>
    Private mHoehe_min As Long
    Private mHoehe_max As Long
    Private mIndex As Integer
    ''' <summary>
    ''' Starts False because the constructor does not set it, so Ausblenden hides the summary label
    ''' until this is switched on.
    ''' </summary>
    Private mShowFrameSummery As Boolean
    ''' <summary>
    ''' Stays 0 until DarstellungsFaktor is assigned, which the constructor does not do; until then
    ''' both height properties return 0.
    ''' </summary>
    Private mDarstellungsfaktor As Double

    ''' <summary>
    ''' Assigns through the properties, so the heights are stored unscaled, while DarstellungsFaktor
    ''' and ShowFrameSummery keep their defaults of 0 and False.
    ''' </summary>
    Public Sub New(ByVal kBezeichnung As String, ByVal kHoehe_min As Long, ByVal kHoehe_max As Long, ByVal kEingeblendet As Boolean, ByVal kIndex As Short)
        Bezeichnung = kBezeichnung
        Hoehe_min = kHoehe_min
        Hoehe_max = kHoehe_max
        Eingeblendet = kEingeblendet
        Index = kIndex
    End Sub

    Public Property Bezeichnung() As String
        Get
            Bezeichnung = mBezeichnung
        End Get
        Set(ByVal Value As String)
            mBezeichnung = Value
        End Set
    End Property

    Public Property Eingeblendet() As Boolean
        Get
            Eingeblendet = mEingeblendet
        End Get
        Set(ByVal Value As Boolean)
            mEingeblendet = Value
        End Set
    End Property

    Public Property Hoehe_min() As Long
        Get
            ' Long times Double gives a Double that is converted back to Long with banker's
            ' rounding: a stored 30 with factor 1.25 gives 37.5 and returns 38, and with factor 0
            ' it returns 0.
            Hoehe_min = (mHoehe_min * DarstellungsFaktor)
        End Get
        Set(ByVal Value As Long)
            mHoehe_min = Value
        End Set
    End Property

    Public Property Hoehe_max() As Long
        Get
            ' Scaled the same way as Hoehe_min; the setter stores the unscaled value, so reading
            ' back returns exactly what was written only when the factor is 1.
            Hoehe_max = mHoehe_max * DarstellungsFaktor
        End Get
        Set(ByVal Value As Long)
            mHoehe_max = Value
        End Set
    End Property

    ''' <summary>
    ''' Selects which section's controls and summary text belong to this instance; only the values 0
    ''' to 5 have matching cases.
    ''' </summary>
    Public Property Index() As Short
        Get
            Index = mIndex
        End Get
        Set(ByVal Value As Short)
            mIndex = Value
        End Set
    End Property

    Public Property ShowFrameSummery() As Boolean
        Get
            ShowFrameSummery = mShowFrameSummery
        End Get
        Set(ByVal Value As Boolean)
            mShowFrameSummery = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the collapsed-state summary from this instance's Index property, not from any
    ''' argument passed to Ausblenden; indexes outside 0 to 5 yield an empty string. Amounts use
    ''' "#,##0.00", which gives digit grouping and two decimals, and the currency text from
    ''' MyHonorartafel.Waehrung is appended with no space.
    ''' </summary>
    Public ReadOnly Property Ergebnistext() As String
        Get
            Select Case Index
                Case 0
                    Ergebnistext = MyHonorartafel.Paragraph & ": " & MyHonorartafel.Leistungsbild
                Case 1
                    ' The "%" in the format multiplies by 100, so a Honorarsatz of 0.25 shows as
                    ' 25.00 %, with separators from the current culture; the zone text is read
                    ' straight from the frmMain combo box.
                    Ergebnistext = "HZ: " & frmMain.cbxHonorarzone.Text & "; Satz: " & Format(MyHonorartafel.Honorarsatz, "#,##0.00 %") & "; Honorar = " & Format(MyHonorartafel.Grundhonorar, "#,##0.00") & MyHonorartafel.Waehrung
                Case 2
                    Ergebnistext = MyHonorartafel.LeistungsphasenGesamtbewertung & " v.H.; " & Format(MyHonorartafel.GrundhonorarBewertet, "#,##0.00") & MyHonorartafel.Waehrung
                Case 3
                    Ergebnistext = Format(MyHonorartafel.Erhoehung, "#,##0.00") & MyHonorartafel.Waehrung
                Case 4
                    ' Reports special services and incidental costs together as a single summed
                    ' amount.
                    Ergebnistext = Format(MyHonorarberechnung.BesondereLeistungen + MyHonorarberechnung.Nebenkosten, "#,##0.00") & MyHonorartafel.Waehrung
                Case 5
                    Ergebnistext = "netto : " & Format(MyHonorarberechnung.Nettohonorar, "#,##0.00") & MyHonorartafel.Waehrung
                Case Else
                    Ergebnistext = ""
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Returns 1 when the section is shown and 0 when it is collapsed.
    ''' </summary>
    Public ReadOnly Property Zustand() As Integer
        Get
            Select Case Eingeblendet
                Case True
                    Zustand = 1
                Case False
                    Zustand = 0
            End Select
        End Get
    End Property

    Public Property DarstellungsFaktor() As Double
        Get
            DarstellungsFaktor = mDarstellungsfaktor
        End Get
        Set(ByVal Value As Double)
            mDarstellungsfaktor = Value
        End Set
    End Property

    ''' <summary>
    ''' Marks the section hidden and collapses it. The Index argument only picks which frmMain
    ''' controls change; the label text still comes from the instance's own Index through
    ''' Ergebnistext.
    ''' </summary>
    Public Sub Ausblenden(ByVal Index As Long, Optional ByVal DoRisize As Boolean = True)

        Eingeblendet = False

        With frmMain
            Select Case Index
                Case 0
                    ' The text is assigned before Left so that the position uses the label's Width
                    ' with the new text in place. The right edge then lands at 428 times
                    ' DarstellungsFaktor: with factor 1 and width 100, Left becomes 328.
                    .lblHonorartafel.Text = Ergebnistext
                    .lblHonorartafel.Left = 428 * DarstellungsFaktor - .lblHonorartafel.Width
                    .lblHonorartafel.Visible = ShowFrameSummery
                    .cbxParargraph.Enabled = False
                    .txtLeistungsbild.Enabled = False
                    .picHonorartafel.Image = My.Resources.plus
                    ' Hoehe_min is already scaled, so the collapsed box height follows
                    ' DarstellungsFaktor just like the label position.
                    .gbxHonorartafel.Height = Hoehe_min
                Case 1
                    .lblGrundhonorar.Text = Ergebnistext
                    .lblGrundhonorar.Left = 428 * DarstellungsFaktor - .lblGrundhonorar.Width
                    .lblGrundhonorar.Visible = ShowFrameSummery
                    .cbxHonorarzone.Enabled = False
                    .cbxhonorarsatz.Enabled = False
                    .txtHonorarsatz.Enabled = False
                    .txtEingangsangabe.Enabled = False
                    .txtGrundhonorar.Enabled = False
                    .picGrundhonorar.Image = My.Resources.plus
                    .gbxGrundhonorar.Height = Hoehe_min
                Case 2
                    .lblLeistungsphasen.Text = Ergebnistext
                    .lblLeistungsphasen.Left = 428 * DarstellungsFaktor - .lblLeistungsphasen.Width
                    .lblLeistungsphasen.Visible = ShowFrameSummery
                    .dgvLeistungsphasen.Enabled = False
                    .optLeistungsbildSub1.Enabled = False
                    .optLeistungsbildSub2.Enabled = False
                    .txtGesamtbewertung.Enabled = False
                    .txtGrundhonorarBewertet.Enabled = False
                    .picLeistungsphasen.Image = My.Resources.plus
                    .gbxLeistungsphasen.Height = Hoehe_min
                Case 3
                    .lblErhoehung.Text = Ergebnistext
                    .lblErhoehung.Left = 428 * DarstellungsFaktor - .lblErhoehung.Width
                    .lblErhoehung.Visible = ShowFrameSummery
                    .chkUmbauten.Enabled = False
                    ' Only the two check boxes in this section also lose their tab stop while
                    ' collapsed; Einblenden restores it for the same index.
                    .chkUmbauten.TabStop = False
                    .chkWiederholungen.Enabled = False
                    .chkWiederholungen.TabStop = False
                    .txtUmbauSatz.Enabled = False
                    .txtWiederholungSatz.Enabled = False
                    .txtUmbauHonorar.Enabled = False
                    .txtWiederholungHonorar.Enabled = False
                    .picErhoehungen.Image = My.Resources.plus
                    .gbxErhoehungen.Height = Hoehe_min
                Case 4
                    .lblSonstiges.Text = Ergebnistext
                    .lblSonstiges.Left = 428 * DarstellungsFaktor - .lblSonstiges.Width
                    .lblSonstiges.Visible = ShowFrameSummery
                    .chkBesondereLeistungenNebenkostenwirksam.Enabled = False
                    .txtBesondereLeistungen.Enabled = False
                    .txtZwischensumme.Enabled = False
                    .txtNebenkostensatz.Enabled = False
                    .txtNebenkosten.Enabled = False
                    .picSonstiges.Image = My.Resources.plus
                    .gbxSonstiges.Height = Hoehe_min
                Case 5
                    .lblGesamthonorar.Text = Ergebnistext
                    .lblGesamthonorar.Left = 428 * DarstellungsFaktor - .lblGesamthonorar.Width
                    .lblGesamthonorar.Visible = ShowFrameSummery
                    .txtNettohonorar.Enabled = False
                    .txtMehrwertsteuersatz.Enabled = False
                    .txtMehrwertsteuer.Enabled = False
                    .txtBruttohonorar.Enabled = False
                    .picGesamthonorar.Image = My.Resources.plus
                    .gbxGesamthonorar.Height = Hoehe_min
            End Select

            ' With DoRisize False, neither the box positions nor the form height change, so a
            ' caller toggling several sections can restack once on a later call.
            If DoRisize = True Then
                ' Stacks the six boxes in fixed order with a gap of 5 above the first and between
                ' neighbours. With heights 30 and 200 for the first two boxes, the tops become 5,
                ' 40 and 245; each top depends on the box above, so the order of these lines
                ' matters.
                .gbxHonorartafel.Top = 5
                .gbxGrundhonorar.Top = .gbxHonorartafel.Top + .gbxHonorartafel.Height + 5
                .gbxLeistungsphasen.Top = .gbxGrundhonorar.Top + .gbxGrundhonorar.Height + 5
                .gbxErhoehungen.Top = .gbxLeistungsphasen.Top + .gbxLeistungsphasen.Height + 5
                .gbxSonstiges.Top = .gbxErhoehungen.Top + .gbxErhoehungen.Height + 5
                .gbxGesamthonorar.Top = .gbxSonstiges.Top + .gbxSonstiges.Height + 5

                ' The form height is taken from the shared MyRechnerForm in Standard, and it is
                ' read only after the boxes have been moved.
                .Height = MyRechnerForm.Hoehe
            End If
        End With

    End Sub

    ''' <summary>
    ''' Marks the section shown and expands it to Hoehe_max. It re-enables the inputs that
    ''' Ausblenden disabled for the same index and hides the summary label, leaving the label text
    ''' as it was.
    ''' </summary>
    Public Sub Einblenden(ByVal Index As Long, Optional ByVal DoRisize As Boolean = True)

        Eingeblendet = True

        With frmMain
            Select Case Index
                Case 0
                    .lblHonorartafel.Visible = False
                    .cbxParargraph.Enabled = True
                    .txtLeistungsbild.Enabled = True
                    .picHonorartafel.Image = My.Resources.minus
                    .gbxHonorartafel.Height = Hoehe_max
                Case 1
                    .lblGrundhonorar.Visible = False
                    .cbxHonorarzone.Enabled = True
                    .cbxhonorarsatz.Enabled = True
                    .txtHonorarsatz.Enabled = True
                    .txtEingangsangabe.Enabled = True
                    .txtGrundhonorar.Enabled = True
                    .picGrundhonorar.Image = My.Resources.minus
                    .gbxGrundhonorar.Height = Hoehe_max
                Case 2
                    .lblLeistungsphasen.Visible = False
                    .dgvLeistungsphasen.Enabled = True
                    .optLeistungsbildSub1.Enabled = True
                    .optLeistungsbildSub2.Enabled = True
                    .txtGesamtbewertung.Enabled = True
                    .txtGrundhonorarBewertet.Enabled = True
                    .picLeistungsphasen.Image = My.Resources.minus
                    .gbxLeistungsphasen.Height = Hoehe_max
                Case 3
                    .lblErhoehung.Visible = False
                    .chkUmbauten.Enabled = True
                    .chkUmbauten.TabStop = True
                    .chkWiederholungen.Enabled = True
                    .chkWiederholungen.TabStop = True
                    .txtUmbauSatz.Enabled = True
                    .txtWiederholungSatz.Enabled = True
                    .txtUmbauHonorar.Enabled = True
                    .txtWiederholungHonorar.Enabled = True
                    .picErhoehungen.Image = My.Resources.minus
                    .gbxErhoehungen.Height = Hoehe_max
                Case 4
                    .lblSonstiges.Visible = False
                    .chkBesondereLeistungenNebenkostenwirksam.Enabled = True
                    .txtBesondereLeistungen.Enabled = True
                    .txtZwischensumme.Enabled = True
                    .txtNebenkostensatz.Enabled = True
                    .txtNebenkosten.Enabled = True
                    .picSonstiges.Image = My.Resources.minus
                    .gbxSonstiges.Height = Hoehe_max
                Case 5
                    .lblGesamthonorar.Visible = False
                    .txtNettohonorar.Enabled = True
                    .txtMehrwertsteuersatz.Enabled = True
                    .txtMehrwertsteuer.Enabled = True
                    .txtBruttohonorar.Enabled = True
                    .picGesamthonorar.Image = My.Resources.minus
                    .gbxGesamthonorar.Height = Hoehe_max
            End Select

            ' Uses the same restacking as Ausblenden, so a box that grew pushes every box below it
            ' further down.
            If DoRisize = True Then
                .gbxHonorartafel.Top = 5
                .gbxGrundhonorar.Top = .gbxHonorartafel.Top + .gbxHonorartafel.Height + 5
                .gbxLeistungsphasen.Top = .gbxGrundhonorar.Top + .gbxGrundhonorar.Height + 5
                .gbxErhoehungen.Top = .gbxLeistungsphasen.Top + .gbxLeistungsphasen.Height + 5
                .gbxSonstiges.Top = .gbxErhoehungen.Top + .gbxErhoehungen.Height + 5
                .gbxGesamthonorar.Top = .gbxSonstiges.Top + .gbxSonstiges.Height + 5
                .Height = MyRechnerForm.Hoehe
            End If
        End With
    End Sub

End Class
