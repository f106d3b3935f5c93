Imports System.IO

''' <summary>
''' One fee calculation: the tables of the chosen edition, the current table, the surcharges,
''' extra costs and VAT, and the barometer.
''' </summary>
Public Class Honorarberechnung

    ''' <summary>
    ''' The blocks of the data file, each starting with its "[Ausgabe Paragraph]" line.
    ''' </summary>
    Private Shared mDaten As List(Of List(Of String))

    ''' <summary>
    ''' The tables of the current edition's list, in dialog order; TafelCurrent indexes it from 0,
    ''' while each table's Tafelindex counts from 1. Load_2009 and Load_2002 append to it, and
    ''' LoadFromFile replaces its whole content.
    ''' </summary>
    Private mHonorartafeln As New List(Of Honorartafel)
    Private mAusgabeGewaehlt As enumAusgabe
    Private mEuroStattDM As Boolean
    Private mInterPolAufNull As Boolean
    ''' <summary>
    ''' Position in mHonorartafeln. It is not checked on set, so a value beyond the list fails only
    ''' when Tafel is read.
    ''' </summary>
    Private mTafelCurrent As Short
    Private mAllowAHO As Boolean
    Private mPrintRechenweg As Boolean
    Private mShowMessages As Boolean
    ''' <summary>
    ''' Both margins are in hundredths of an inch; DruckSeite multiplies them by 0.72 to get points.
    ''' </summary>
    Private mPageBorderLeft As Double
    Private mPageBorderTop As Double
    ''' <summary>
    ''' Nebenkostensatz and Mehrwertsteuersatz are fractions: they are multiplied in directly and
    ''' shown with a "%" format. For example, 0.05 prints as 5,00 %.
    ''' </summary>
    Private mNebenkostensatz As Double
    Private mMehrwertsteuersatz As Double
    Private mBesondereLeistungen As Double
    Private mBesondereLeistungenNebenkostenwirksam As Boolean
    Private mBarometerStartWert As Double
    ''' <summary>
    ''' Set by the setters here and, through DataChanged, by each table's Geaendert. SaveToFile and
    ''' LoadFromFile clear it.
    ''' </summary>
    Private mDataChanged As Boolean
    Private mLoadingInProgress As Boolean
    ''' <summary>
    ''' An empty name means the calculation has no file yet, so SaveToFile asks for one.
    ''' </summary>
    Private mUserFileName As String = ""
    ''' <summary>
    ''' True after a cancelled save dialog or a failed write, and false after a successful write.
    ''' </summary>
    Private mSaveToFileCanceld As Boolean

    Public Sub New(ByVal kAusgabe As enumAusgabe)
        ' Set before loading, because each new Honorartafel copies AusgabeGewaehlt, EuroStattDM
        ' and InterPolAufNull from this object in its constructor. Only 2009 chooses the 2009
        ' list; every other edition uses the 2002 list.
        mAusgabeGewaehlt = kAusgabe
        If kAusgabe = enumAusgabe.HOAI2009 Then
            Load_2009()
        Else
            Load_2002()
        End If
    End Sub

    Private Shared Function Daten() As List(Of List(Of String))
        ' The embedded resource is read once and shared by all instances.
        If mDaten Is Nothing Then
            mDaten = New List(Of List(Of String))
            Using Leser As New StreamReader(GetType(Honorarberechnung).Assembly.GetManifestResourceStream("Honorartafeln.txt"))
                Do While Leser.Peek() >= 0
                    Dim Zeile As String = Leser.ReadLine()
                    ' A "[" line opens a new block and is itself kept as the block's first line,
                    ' so Block(0) is always the header.
                    If Zeile.StartsWith("[") Then
                        mDaten.Add(New List(Of String))
                    End If
                    ' Blank lines and "#" lines are dropped, as is any line before the first
                    ' header, since no block exists yet.
                    If Zeile <> "" AndAlso Not Zeile.StartsWith("#") AndAlso mDaten.Count > 0 Then
                        mDaten(mDaten.Count - 1).Add(Zeile)
                    End If
                Loop
            End Using
        End If
        Return mDaten
    End Function

    ''' <summary>
    ''' The tables of an edition's list ("2009" or "2002") in the order of the options dialog. A
    ''' 2002 table with "Entspricht=" takes all but the rows from that 2009 table.
    ''' </summary>
    Private Function Tafeln(ByVal Auflage As String) As List(Of Honorartafel)
        Dim Ergebnis As New List(Of Honorartafel)
        For Each Block As List(Of String) In Daten()
            ' The trailing space keeps "[2009 " from matching any other prefix, so each block
            ' lands in exactly one edition's list.
            If Block(0).StartsWith("[" & Auflage & " ") Then
                Dim Tafeldaten As New List(Of String)
                ' "Entspricht=" is 11 characters long, so Substring(11) is the name of the 2009
                ' block to borrow from.
                Dim Entspricht As String = Block.Find(Function(Zeile) Zeile.StartsWith("Entspricht="))
                If Entspricht IsNot Nothing Then
                    Dim Vorlage As List(Of String) = Daten().Find(Function(b) b(0) = "[2009 " & Entspricht.Substring(11) & "]")
                    ' The template's lines up to "Zeilen=" are put first, header included, so the
                    ' table's rows come only from its own block. Because the constructor reads the
                    ' lines in order, single-value keys such as Titel or Einheit in the own block
                    ' replace the borrowed ones.
                    Tafeldaten.AddRange(Vorlage.TakeWhile(Function(Zeile) Zeile <> "Zeilen="))
                End If
                Tafeldaten.AddRange(Block)
                ' The edition and the brackets are cut off the header. For example, "[2002 Abc]"
                ' has length 10, so Substring(6, 3) gives "Abc".
                Dim Paragraph As String = Block(0).Substring(Auflage.Length + 2, Block(0).Length - Auflage.Length - 3)
                ' The list's edition tells the table whether its rows are 2009 rows or 2002 rows,
                ' and it derives the 1996 and 1991 rows from the 2002 ones.
                Ergebnis.Add(New Honorartafel(Ergebnis.Count + 1, Paragraph, Tafeldaten, If(Auflage = "2009", enumAusgabe.HOAI2009, enumAusgabe.HOAI2002), Me))
            End If
        Next
        Return Ergebnis
    End Function

    Public Sub Load_2009()
        mHonorartafeln.AddRange(Tafeln("2009"))
    End Sub

    ''' <summary>
    ''' The tables of 2002, which also hold the rows of 1996 and 1991.
    ''' </summary>
    Public Sub Load_2002()
        mHonorartafeln.AddRange(Tafeln("2002"))
    End Sub

    Public ReadOnly Property Honorartafeln() As List(Of Honorartafel)
        Get
            Return mHonorartafeln
        End Get
    End Property

    Private ReadOnly Property Tafel() As Honorartafel
        Get
            ' Every calculated value of this class reads the current table through this property.
            Return mHonorartafeln(mTafelCurrent)
        End Get
    End Property

    Public Property AusgabeGewaehlt() As enumAusgabe
        Get
            Return mAusgabeGewaehlt
        End Get
        Set(ByVal Wert As enumAusgabe)
            If mAusgabeGewaehlt <> Wert Then
                mAusgabeGewaehlt = Wert
                mDataChanged = True
            End If
            ' The loop runs even when the value is unchanged, so that LoadFromFile's freshly built
            ' tables take the loaded edition.
            For Each Honorartafel As Honorartafel In mHonorartafeln
                Honorartafel.AusgabeGewaehlt = Wert
            Next
        End Set
    End Property

    Public Property EuroStattDM() As Boolean
        Get
            Return mEuroStattDM
        End Get
        Set(ByVal Wert As Boolean)
            mEuroStattDM = Wert
            ' Tables copy this flag only when they are created, so later changes must be pushed to
            ' each of them.
            For Each Honorartafel As Honorartafel In mHonorartafeln
                Honorartafel.EuroStattDM = Wert
            Next
        End Set
    End Property

    Public Property InterPolAufNull() As Boolean
        Get
            Return mInterPolAufNull
        End Get
        Set(ByVal Wert As Boolean)
            mInterPolAufNull = Wert
            For Each Honorartafel As Honorartafel In mHonorartafeln
                Honorartafel.InterPolAufNull = Wert
            Next
        End Set
    End Property

    Public Property TafelCurrent() As Short
        Get
            Return mTafelCurrent
        End Get
        Set(ByVal Wert As Short)
            If mTafelCurrent <> Wert Then
                mTafelCurrent = Wert
                mDataChanged = True
            End If
        End Set
    End Property

    Public Property AllowAHO() As Boolean
        Get
            Return mAllowAHO
        End Get
        Set(ByVal Wert As Boolean)
            mAllowAHO = Wert
        End Set
    End Property

    Public Property PrintRechenweg() As Boolean
        Get
            Return mPrintRechenweg
        End Get
        Set(ByVal Wert As Boolean)
            mPrintRechenweg = Wert
        End Set
    End Property

    ''' <summary>
    ''' False keeps the library from showing message boxes.
    ''' </summary>
    Public Property ShowMessages() As Boolean
        Get
            Return mShowMessages
        End Get
        Set(ByVal Wert As Boolean)
            mShowMessages = Wert
        End Set
    End Property

    ''' <summary>
    ''' Left margin of the printout in hundredths of an inch.
    ''' </summary>
    Public Property PageBorderLeft() As Double
        Get
            Return mPageBorderLeft
        End Get
        Set(ByVal Wert As Double)
            mPageBorderLeft = Wert
        End Set
    End Property

    Public Property PageBorderTop() As Double
        Get
            Return mPageBorderTop
        End Get
        Set(ByVal Wert As Double)
            mPageBorderTop = Wert
        End Set
    End Property

    Public Property Nebenkostensatz() As Double
        Get
            Return mNebenkostensatz
        End Get
        Set(ByVal Wert As Double)
            ' Like the other value setters, it marks the calculation changed only when the value
            ' actually differs.
            If mNebenkostensatz <> Wert Then
                mNebenkostensatz = Wert
                mDataChanged = True
            End If
        End Set
    End Property

    Public Property Mehrwertsteuersatz() As Double
        Get
            Return mMehrwertsteuersatz
        End Get
        Set(ByVal Wert As Double)
            If mMehrwertsteuersatz <> Wert Then
                mMehrwertsteuersatz = Wert
                mDataChanged = True
            End If
        End Set
    End Property

    Public Property BesondereLeistungen() As Double
        Get
            Return mBesondereLeistungen
        End Get
        Set(ByVal Wert As Double)
            If mBesondereLeistungen <> Wert Then
                mBesondereLeistungen = Wert
                mDataChanged = True
            End If
        End Set
    End Property

    Public Property BesondereLeistungenNebenkostenwirksam() As Boolean
        Get
            Return mBesondereLeistungenNebenkostenwirksam
        End Get
        Set(ByVal Wert As Boolean)
            If mBesondereLeistungenNebenkostenwirksam <> Wert Then
                mBesondereLeistungenNebenkostenwirksam = Wert
                mDataChanged = True
            End If
        End Set
    End Property

    Public ReadOnly Property Zwischensumme() As Double
        Get
            Return Tafel.GrundhonorarGemindert + mBesondereLeistungen
        End Get
    End Property

    ''' <summary>
    ''' The Nettohonorar that a given GrundhonorarGemindert gives: the extra costs are charged on
    ''' it alone, or on the subtotal with the Besondere Leistungen where they count.
    ''' </summary>
    Private Function NettoAus(ByVal Gemindert As Double) As Double
        ' For example, Gemindert 10000, Besondere Leistungen 2000 and a rate of 0.05 give a sum of
        ' 12000. That yields 12600 when the Besondere Leistungen count toward extra costs, and
        ' 12500 when they don't.
        Dim Summe As Double = Gemindert + mBesondereLeistungen
        Return Summe + mNebenkostensatz * If(mBesondereLeistungenNebenkostenwirksam, Summe, Gemindert)
    End Function

    Public ReadOnly Property Nebenkosten() As Double
        Get
            ' Derived from NettoAus, so it follows the same rule: 600 or 500 in the example there.
            Return Nettohonorar - Zwischensumme
        End Get
    End Property

    Public ReadOnly Property Nettohonorar() As Double
        Get
            Return NettoAus(Tafel.GrundhonorarGemindert)
        End Get
    End Property

    Public ReadOnly Property Mehrwertsteuer() As Double
        Get
            ' With a net of 12600 and a rate of 0.19, this gives 2394, so Bruttohonorar is 14994.
            Return Nettohonorar * mMehrwertsteuersatz
        End Get
    End Property

    Public ReadOnly Property Bruttohonorar() As Double
        Get
            Return Nettohonorar + Mehrwertsteuer
        End Get
    End Property

    Public Property BarometerStartWert() As Double
        Get
            Return mBarometerStartWert
        End Get
        Set(ByVal Wert As Double)
            mBarometerStartWert = Wert
        End Set
    End Property

    Public ReadOnly Property BarometerDifferenzWert() As Double
        Get
            ' The caller stores the start value; with a start of 12000 and a net of 12600, the
            ' difference is 600.
            Return Nettohonorar - mBarometerStartWert
        End Get
    End Property

    ''' <summary>
    ''' Steps in the unit of the table's input value, by which the barometer raises Eingangsangabe.
    ''' </summary>
    Public ReadOnly Property Zuschlag_01() As Double
        Get
            Return 10
        End Get
    End Property

    Public ReadOnly Property Zuschlag_02() As Double
        Get
            Return 100
        End Get
    End Property

    Public ReadOnly Property Zuschlag_03() As Double
        Get
            Return 1000
        End Get
    End Property

    Public ReadOnly Property Zuschlag_04() As Double
        Get
            Return 10000
        End Get
    End Property

    ''' <summary>
    ''' What raising the input value by Zuschlag adds to the Nettohonorar, as text.
    ''' </summary>
    Private Function DifferenzHonorar(ByVal Zuschlag As Double) As String
        ' The fee is recomputed at the raised input with the same zone, rate, ratings and
        ' surcharges, and passed through NettoAus so that extra costs are included but VAT is not.
        ' Above the last row without LinEx, the raised input's base fee is 0, so the difference
        ' comes out negative.
        Dim Differenz As Double = NettoAus(Tafel.GrundhonorarGemindertBei(Tafel.Eingangsangabe + Zuschlag)) - Nettohonorar
        Return Format(Differenz, "#,##0.00") & Tafel.Waehrung
    End Function

    Public ReadOnly Property DifferenzHonorar_01() As String
        Get
            Return DifferenzHonorar(Zuschlag_01)
        End Get
    End Property

    Public ReadOnly Property DifferenzHonorar_02() As String
        Get
            Return DifferenzHonorar(Zuschlag_02)
        End Get
    End Property

    Public ReadOnly Property DifferenzHonorar_03() As String
        Get
            Return DifferenzHonorar(Zuschlag_03)
        End Get
    End Property

    Public ReadOnly Property DifferenzHonorar_04() As String
        Get
            Return DifferenzHonorar(Zuschlag_04)
        End Get
    End Property

    ''' <summary>
    ''' Set by every change of the calculation; cleared by saving and loading.
    ''' </summary>
    Public Property DataChanged() As Boolean
        Get
            ' The tables set this through Geaendert whenever one of their values changes.
            Return mDataChanged
        End Get
        Set(ByVal Wert As Boolean)
            mDataChanged = Wert
        End Set
    End Property

    Public Property LoadingInProgress() As Boolean
        Get
            Return mLoadingInProgress
        End Get
        Set(ByVal Wert As Boolean)
            mLoadingInProgress = Wert
        End Set
    End Property

    Public Property UserFileName() As String
        Get
            Return mUserFileName
        End Get
        Set(ByVal Wert As String)
            mUserFileName = Wert
        End Set
    End Property

    Public ReadOnly Property SaveToFileCanceld() As Boolean
        Get
            ' Callers read this after SaveToFile to learn whether the calculation was written.
            Return mSaveToFileCanceld
        End Get
    End Property

End Class
