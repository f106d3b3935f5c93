''' <summary>
''' One fee table of an HOAI edition: its rows, zones and phase sets, and what the chosen zone,
''' rate, input value, phase ratings and surcharges give.
''' </summary>
Public Class Honorartafel

    ''' <summary>
    ''' DM for one Euro. The 1996 and 1991 rows are in DM.
    ''' </summary>
    Friend Const DMProEuro As Double = 1.95583

    ''' <summary>
    ''' Rates of the rate combo's entries 0 to 6; entry 7 is the rate the user typed.
    ''' </summary>
    Private Shared ReadOnly Saetze() As Double = {0, 1 / 4, 1 / 3, 1 / 2, 2 / 3, 3 / 4, 1}

    Private mTafelindex As Short
    Private mParagraph As String
    Private mLeistungsbild As String
    Private mEingangswert As String
    Private mEinheit As String
    Private mZonen As New List(Of Honorarzone)
    Private mZone As Short
    Private mHonorarsatzIndex As Short
    Private mHonorarsatz As Double
    Private mEingangsangabe As Double
    Private mHonorarzeilen2009 As New List(Of Honorarzeile)
    Private mHonorarzeilen2002 As New List(Of Honorarzeile)
    Private mHonorarzeilen1996 As New List(Of Honorarzeile)
    Private mHonorarzeilen1991 As New List(Of Honorarzeile)
    Private mFortschreibungGewaehlt As enumFortschreibung
    Private mLeistungsbilder As New List(Of List(Of Leistungsphase))
    Private mLeistungsbildNamen As New List(Of String)
    Private mLeistungsbildSub As Boolean
    Private mUmbau As Boolean
    Private mUmbauUser As Double
    Private mUmbausatzMin As Double
    Private mWiederholungen As Boolean
    Private mWiederholungUser As Double
    Private mWiederholungSatzMin As Double
    Private mAusgabeGewaehlt As enumAusgabe
    Private mEuroStattDM As Boolean
    Private mInterPolAufNull As Boolean
    Private mBerechnung As Honorarberechnung

    ''' <summary>
    ''' Reads the table from its lines in the data file. The rows after "Zeilen=" belong to
    ''' kAuflage, 2009 or 2002; the 1996 and 1991 rows follow from the 2002 rows.
    ''' </summary>
    Friend Sub New(ByVal kTafelindex As Short, ByVal kParagraph As String, ByVal kDaten As List(Of String), ByVal kAuflage As enumAusgabe, ByVal kBerechnung As Honorarberechnung)
        mTafelindex = kTafelindex
        mParagraph = kParagraph
        mBerechnung = kBerechnung
        mAusgabeGewaehlt = kBerechnung.AusgabeGewaehlt
        mEuroStattDM = kBerechnung.EuroStattDM
        mInterPolAufNull = kBerechnung.InterPolAufNull

        Dim Zeilen As List(Of Honorarzeile) = If(kAuflage = enumAusgabe.HOAI2009, mHonorarzeilen2009, mHonorarzeilen2002)
        Dim ImZeilenteil As Boolean = False

        For Each Datenzeile As String In kDaten
            Dim Teile() As String = Datenzeile.Split("="c)
            If Datenzeile.StartsWith("Zeilen=") Then
                ImZeilenteil = True
            ElseIf ImZeilenteil Then
                Zeilen.Add(New Honorarzeile(Array.ConvertAll(Datenzeile.Split(";"c), AddressOf Honorarberechnung.Zahl)))
            ElseIf Char.IsDigit(Datenzeile(0)) Then
                Dim Phase() As String = Teile(1).Split(";"c)
                mLeistungsbilder(mLeistungsbilder.Count - 1).Add(New Leistungsphase(Phase(0), Honorarberechnung.Zahl(Phase(1)), Me))
            Else
                Select Case Teile(0)
                    Case "Titel"
                        mLeistungsbild = Teile(1)
                    Case "Eingangswert"
                        mEingangswert = Teile(1)
                    Case "Einheit"
                        mEinheit = " " & Teile(1)
                    Case "Zonen"
                        For Each Zone As String In Teile(1).Split(";"c)
                            mZonen.Add(New Honorarzone(Zone))
                        Next
                    Case "Umbau"
                        mUmbausatzMin = Honorarberechnung.Zahl(Teile(1))
                    Case "Wiederholung"
                        mWiederholungSatzMin = Honorarberechnung.Zahl(Teile(1))
                    Case "Leistungsbild"
                        mLeistungsbildNamen.Add(Teile(1))
                        mLeistungsbilder.Add(New List(Of Leistungsphase))
                End Select
            End If
        Next

        ' HOAI 1996 in DM: the 2002 Euro values converted back; the input value only where it is
        ' money. HOAI 1991: the fees of 1996 without its raise of 5 percent.
        For Each Zeile As Honorarzeile In mHonorarzeilen2002
            Dim DM() As Double = Array.ConvertAll(Zeile.Spalten, Function(Wert) Math.Round(Wert * DMProEuro, 2))
            If Not EingangInGeld Then DM(0) = Zeile.Spalte0
            mHonorarzeilen1996.Add(New Honorarzeile(DM))
            Dim DM1991() As Double = Array.ConvertAll(DM, Function(Wert) Math.Round(Wert / 1.05, 2))
            DM1991(0) = DM(0)
            mHonorarzeilen1991.Add(New Honorarzeile(DM1991))
        Next
    End Sub

    ''' <summary>
    ''' Tells the calculation that a value it depends on has changed.
    ''' </summary>
    Friend Sub Geaendert()
        If mBerechnung IsNot Nothing Then mBerechnung.DataChanged = True
    End Sub

    Public ReadOnly Property Tafelindex() As Short
        Get
            Return mTafelindex
        End Get
    End Property

    Public ReadOnly Property Paragraph() As String
        Get
            Return mParagraph
        End Get
    End Property

    Public ReadOnly Property Leistungsbild() As String
        Get
            Return mLeistungsbild
        End Get
    End Property

    Public ReadOnly Property Eingangswert() As String
        Get
            Return mEingangswert
        End Get
    End Property

    Private ReadOnly Property EingangInGeld() As Boolean
        Get
            Return mEinheit = " €"
        End Get
    End Property

    ''' <summary>
    ''' True while the fees are DM values shown in Euro.
    ''' </summary>
    Private ReadOnly Property InEuroUmrechnen() As Boolean
        Get
            Return mAusgabeGewaehlt < enumAusgabe.HOAI2002 AndAlso mEuroStattDM
        End Get
    End Property

    Public ReadOnly Property Waehrung() As String
        Get
            If mAusgabeGewaehlt < enumAusgabe.HOAI2002 AndAlso Not mEuroStattDM Then Return " DM"
            Return " €"
        End Get
    End Property

    Public ReadOnly Property Eingangseinheit() As String
        Get
            If EingangInGeld Then Return Waehrung
            Return mEinheit
        End Get
    End Property

    Public ReadOnly Property Zonen() As List(Of Honorarzone)
        Get
            Return mZonen
        End Get
    End Property

    Public Property Zone() As Short
        Get
            Return mZone
        End Get
        Set(ByVal Wert As Short)
            If mZone <> Wert Then
                mZone = Wert
                Geaendert()
            End If
        End Set
    End Property

    Public Property HonorarsatzIndex() As Short
        Get
            Return mHonorarsatzIndex
        End Get
        Set(ByVal Wert As Short)
            If mHonorarsatzIndex <> Wert Then
                mHonorarsatzIndex = Wert
                Geaendert()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The rate between von (0) and bis (1) of the zone: fixed for the rate combo's entries 0 to
    ''' 6, the user's own for entry 7 (Benutzerdefiniert), which the setter keeps.
    ''' </summary>
    Public Property Honorarsatz() As Double
        Get
            If mHonorarsatzIndex >= 0 AndAlso mHonorarsatzIndex < Saetze.Length Then Return Saetze(mHonorarsatzIndex)
            Return mHonorarsatz
        End Get
        Set(ByVal Wert As Double)
            If mHonorarsatz <> Wert Then
                mHonorarsatz = Wert
                Geaendert()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The rate the user typed, kept while a fixed rate is chosen.
    ''' </summary>
    Friend ReadOnly Property HonorarsatzUser() As Double
        Get
            Return mHonorarsatz
        End Get
    End Property

    Public Property Eingangsangabe() As Double
        Get
            Return mEingangsangabe
        End Get
        Set(ByVal Wert As Double)
            If mEingangsangabe <> Wert Then
                mEingangsangabe = Wert
                Geaendert()
            End If
        End Set
    End Property

    Public ReadOnly Property Honorarzeilen2009() As List(Of Honorarzeile)
        Get
            Return mHonorarzeilen2009
        End Get
    End Property

    Public ReadOnly Property Honorarzeilen2002() As List(Of Honorarzeile)
        Get
            Return mHonorarzeilen2002
        End Get
    End Property

    Public ReadOnly Property Honorarzeilen1996() As List(Of Honorarzeile)
        Get
            Return mHonorarzeilen1996
        End Get
    End Property

    Public ReadOnly Property Honorarzeilen1991() As List(Of Honorarzeile)
        Get
            Return mHonorarzeilen1991
        End Get
    End Property

    ''' <summary>
    ''' The rows of the chosen edition; empty for an edition the table holds no rows of.
    ''' </summary>
    Private ReadOnly Property Honorarzeilen() As List(Of Honorarzeile)
        Get
            Select Case mAusgabeGewaehlt
                Case enumAusgabe.HOAI2009
                    Return mHonorarzeilen2009
                Case enumAusgabe.HOAI2002
                    Return mHonorarzeilen2002
                Case enumAusgabe.HOAI1996
                    Return mHonorarzeilen1996
                Case enumAusgabe.HOAI1991
                    Return mHonorarzeilen1991
                Case Else
                    Return New List(Of Honorarzeile)
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The input value in the unit of the rows: Euro input of a DM edition is turned into DM.
    ''' </summary>
    Private Function Tafelwert(ByVal Eingang As Double) As Double
        If InEuroUmrechnen AndAlso EingangInGeld Then Return Eingang * DMProEuro
        Return Eingang
    End Function

    Public ReadOnly Property HOAIUeberschritten() As Boolean
        Get
            Dim Zeilen As List(Of Honorarzeile) = Honorarzeilen
            Return Zeilen.Count > 0 AndAlso Tafelwert(mEingangsangabe) > Zeilen(Zeilen.Count - 1).Spalte0
        End Get
    End Property

    ''' <summary>
    ''' The two rows the fee at this input value is interpolated between: the rows around it,
    ''' below the table 0 and the first row (InterPolAufNull) or the first two rows, above it the
    ''' last two. Nothing where the table sets no fee.
    ''' </summary>
    Private Function Stuetzzeilen(ByVal Wert As Double) As Honorarzeile()
        Dim Zeilen As List(Of Honorarzeile) = Honorarzeilen
        Dim Letzte As Integer = Zeilen.Count - 1
        If Letzte < 1 Then Return Nothing

        If Wert < Zeilen(0).Spalte0 Then
            If mInterPolAufNull Then Return {New Honorarzeile(New Double(Zeilen(0).Spalten.Length - 1) {}), Zeilen(0)}
            Return {Zeilen(0), Zeilen(1)}
        End If
        If Wert > Zeilen(Letzte).Spalte0 Then
            If mFortschreibungGewaehlt <> enumFortschreibung.LinEx Then Return Nothing
            Return {Zeilen(Letzte - 1), Zeilen(Letzte)}
        End If

        Dim i As Integer = 0
        Do While i < Letzte - 1 AndAlso Zeilen(i + 1).Spalte0 <= Wert
            i += 1
        Loop
        Return {Zeilen(i), Zeilen(i + 1)}
    End Function

    ''' <summary>
    ''' Von (Spalte 0) and bis (Spalte 1) of the chosen zone at the input value, straight between
    ''' the two rows; Nothing where the table sets no fee.
    ''' </summary>
    Private Function VonBis(ByVal Eingang As Double) As Double()
        Dim Wert As Double = Tafelwert(Eingang)
        Dim Stuetze() As Honorarzeile = Stuetzzeilen(Wert)
        If Stuetze Is Nothing Then Return Nothing

        Dim Anteil As Double = (Wert - Stuetze(0).Spalte0) / (Stuetze(1).Spalte0 - Stuetze(0).Spalte0)
        Dim Ergebnis(1) As Double
        For Spalte As Integer = 0 To 1
            Dim Unten As Double = Stuetze(0).Spalten(2 * mZone + 1 + Spalte)
            Ergebnis(Spalte) = Unten + Anteil * (Stuetze(1).Spalten(2 * mZone + 1 + Spalte) - Unten)
            If InEuroUmrechnen Then Ergebnis(Spalte) /= DMProEuro
        Next
        Return Ergebnis
    End Function

    Friend Function GrundhonorarBei(ByVal Eingang As Double) As Double
        Dim Zone() As Double = VonBis(Eingang)
        If Zone Is Nothing Then Return 0
        Return Zone(0) + Honorarsatz * (Zone(1) - Zone(0))
    End Function

    Public ReadOnly Property Grundhonorar() As Double
        Get
            Return GrundhonorarBei(mEingangsangabe)
        End Get
    End Property

    ''' <summary>
    ''' How the base fee was found, for the printout: the two table rows used (in the units of
    ''' the table), von and bis of the zone at the input value, the rate and the result.
    ''' </summary>
    Friend Function Rechenweg() As List(Of String())
        Dim Zeilen As New List(Of String())
        Dim Wert As Double = Tafelwert(mEingangsangabe)
        Dim Stuetze() As Honorarzeile = Stuetzzeilen(Wert)
        Dim Tafelgeld As String = If(mAusgabeGewaehlt < enumAusgabe.HOAI2002, " DM", " €")
        Dim Tafeleinheit As String = If(EingangInGeld, Tafelgeld, mEinheit)
        Zeilen.Add({"Rechenweg des Grundhonorars", mZonen(mZone).Zone})
        If Stuetze Is Nothing Then
            Zeilen.Add({"Tafelwerte überschritten, keine Fortschreibung gewählt", Format(0, "#,##0.00") & Waehrung})
            Return Zeilen
        End If
        If Wert > Honorarzeilen(Honorarzeilen.Count - 1).Spalte0 Then
            Zeilen.Add({"Lineare Fortschreibung über die letzten zwei Tafelzeilen", ""})
        ElseIf Wert < Honorarzeilen(0).Spalte0 Then
            Zeilen.Add({If(mInterPolAufNull, "Interpolation zwischen 0 und der ersten Tafelzeile", "Extrapolation über die ersten zwei Tafelzeilen"), ""})
        End If
        For Each Zeile As Honorarzeile In Stuetze
            Zeilen.Add({"Tafelzeile " & Format(Zeile.Spalte0, "#,##0.00") & Tafeleinheit, "von " & Format(Zeile.Spalten(2 * mZone + 1), "#,##0.00") & " bis " & Format(Zeile.Spalten(2 * mZone + 2), "#,##0.00") & Tafelgeld})
        Next
        Dim Zone() As Double = VonBis(mEingangsangabe)
        Zeilen.Add({"bei " & Format(mEingangsangabe, "#,##0.00") & Eingangseinheit, "von " & Format(Zone(0), "#,##0.00") & " bis " & Format(Zone(1), "#,##0.00") & Waehrung})
        Zeilen.Add({"von + " & Format(Honorarsatz, "#,##0.00 %") & " x (bis - von)", Format(Grundhonorar, "#,##0.00") & Waehrung})
        Return Zeilen
    End Function

    Public Property FortschreibungGewaehlt() As enumFortschreibung
        Get
            Return mFortschreibungGewaehlt
        End Get
        Set(ByVal Wert As enumFortschreibung)
            If mFortschreibungGewaehlt <> Wert Then
                mFortschreibungGewaehlt = Wert
                Geaendert()
            End If
        End Set
    End Property

    ''' <summary>
    ''' RifT, HIV-KOM and AHO continue a table with their own published tables, which the shipped
    ''' data does not hold; so no table offers them.
    ''' </summary>
    Public ReadOnly Property RifT() As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property HIV() As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property AHO() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The phases of the chosen phase set (the second where LeistungsbildSub is set).
    ''' </summary>
    Public ReadOnly Property Leistungsphasen() As List(Of Leistungsphase)
        Get
            If mLeistungsbildSub AndAlso mLeistungsbilder.Count > 1 Then Return mLeistungsbilder(1)
            Return mLeistungsbilder(0)
        End Get
    End Property

    Public ReadOnly Property LeistungsphasenGesamtbewertung() As Double
        Get
            Return Leistungsphasen.Sum(Function(Phase) Phase.Bewertung)
        End Get
    End Property

    Public ReadOnly Property GrundhonorarBewertet() As Double
        Get
            Return Grundhonorar * LeistungsphasenGesamtbewertung / 100
        End Get
    End Property

    ''' <summary>
    ''' Switching to the other phase set starts its ratings at their highest values.
    ''' </summary>
    Public Property LeistungsbildSub() As Boolean
        Get
            Return mLeistungsbildSub
        End Get
        Set(ByVal Wert As Boolean)
            If mLeistungsbildSub <> Wert Then
                mLeistungsbildSub = Wert
                For Each Phase As Leistungsphase In Leistungsphasen
                    Phase.Bewertung = Phase.BewertungMax
                Next
                Geaendert()
            End If
        End Set
    End Property

    Public ReadOnly Property LeistungsbildSub1() As String
        Get
            Return mLeistungsbildNamen(0)
        End Get
    End Property

    Public ReadOnly Property LeistungsbildSub2() As String
        Get
            If mLeistungsbildNamen.Count > 1 Then Return mLeistungsbildNamen(1)
            Return ""
        End Get
    End Property

    Public Property Umbau() As Boolean
        Get
            Return mUmbau
        End Get
        Set(ByVal Wert As Boolean)
            If mUmbau <> Wert Then
                mUmbau = Wert
                Geaendert()
            End If
        End Set
    End Property

    Public Property UmbauUser() As Double
        Get
            Return mUmbauUser
        End Get
        Set(ByVal Wert As Double)
            If mUmbauUser <> Wert Then
                mUmbauUser = Wert
                Geaendert()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The surcharge for building in existing structures that applies when none is agreed (§ 35
    ''' HOAI 2009); 0 where the table knows none.
    ''' </summary>
    Public ReadOnly Property UmbausatzMin() As Double
        Get
            Return mUmbausatzMin
        End Get
    End Property

    Public ReadOnly Property UmbauHonorar() As Double
        Get
            Return UmbauHonorarAus(Grundhonorar)
        End Get
    End Property

    ''' <summary>
    ''' The surcharge that a base fee gives: on all rated phases.
    ''' </summary>
    Private Function UmbauHonorarAus(ByVal Honorar As Double) As Double
        If Not mUmbau Then Return 0
        Return Honorar * LeistungsphasenGesamtbewertung / 100 * mUmbauUser
    End Function

    Public Property Wiederholungen() As Boolean
        Get
            Return mWiederholungen
        End Get
        Set(ByVal Wert As Boolean)
            If mWiederholungen <> Wert Then
                mWiederholungen = Wert
                Geaendert()
            End If
        End Set
    End Property

    Public Property WiederholungUser() As Double
        Get
            Return mWiederholungUser
        End Get
        Set(ByVal Wert As Double)
            If mWiederholungUser <> Wert Then
                mWiederholungUser = Wert
                Geaendert()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The reduction for repeated objects (§ 11 Abs. 2); 0 for the Flächenplanung (§ 11 Abs. 4).
    ''' </summary>
    Public ReadOnly Property WiederholungSatzMin() As Double
        Get
            Return mWiederholungSatzMin
        End Get
    End Property

    Public ReadOnly Property WiederholungHonorar() As Double
        Get
            Return WiederholungHonorarAus(Grundhonorar)
        End Get
    End Property

    ''' <summary>
    ''' The reduction that a base fee gives: repeats reduce only the ratings of work phases 1 to 7
    ''' (§ 11 Abs. 2 HOAI 2009, § 22 Abs. 2 HOAI 2002, 1996, 1991).
    ''' </summary>
    Private Function WiederholungHonorarAus(ByVal Honorar As Double) As Double
        If Not mWiederholungen Then Return 0
        Return Honorar * Leistungsphasen.Take(7).Sum(Function(Phase) Phase.Bewertung) / 100 * mWiederholungUser
    End Function

    Public ReadOnly Property Erhoehung() As Double
        Get
            Return UmbauHonorar + WiederholungHonorar
        End Get
    End Property

    Public ReadOnly Property GrundhonorarGemindert() As Double
        Get
            Return GrundhonorarBewertet + Erhoehung
        End Get
    End Property

    ''' <summary>
    ''' GrundhonorarGemindert at another input value, for the barometer.
    ''' </summary>
    Friend Function GrundhonorarGemindertBei(ByVal Eingang As Double) As Double
        Dim Honorar As Double = GrundhonorarBei(Eingang)
        Return Honorar * LeistungsphasenGesamtbewertung / 100 + UmbauHonorarAus(Honorar) + WiederholungHonorarAus(Honorar)
    End Function

    Public Property AusgabeGewaehlt() As enumAusgabe
        Get
            Return mAusgabeGewaehlt
        End Get
        Set(ByVal Wert As enumAusgabe)
            mAusgabeGewaehlt = Wert
        End Set
    End Property

    Public Property EuroStattDM() As Boolean
        Get
            Return mEuroStattDM
        End Get
        Set(ByVal Wert As Boolean)
            mEuroStattDM = Wert
        End Set
    End Property

    Friend Property InterPolAufNull() As Boolean
        Get
            Return mInterPolAufNull
        End Get
        Set(ByVal Wert As Boolean)
            mInterPolAufNull = Wert
        End Set
    End Property

End Class
