''' <summary>
''' One work phase of a Leistungsbild: its rating in percent of the base fee and the highest
''' rating the regulation gives.
''' </summary>
Public Class Leistungsphase

    Private mBezeichnung As String
    Private mBewertung As Double
    Private mBewertungMax As Double
    Private mTafel As Honorartafel

    Friend Sub New(ByVal kBezeichnung As String, ByVal kBewertungMax As Double, ByVal kTafel As Honorartafel)
        mBezeichnung = kBezeichnung
        mBewertungMax = kBewertungMax
        mBewertung = kBewertungMax
        mTafel = kTafel
    End Sub

    Public ReadOnly Property Bezeichnung() As String
        Get
            Return mBezeichnung
        End Get
    End Property

    Public Property Bewertung() As Double
        Get
            Return mBewertung
        End Get
        Set(ByVal Wert As Double)
            If mBewertung <> Wert Then
                mBewertung = Wert
                mTafel.Geaendert()
            End If
        End Set
    End Property

    Public ReadOnly Property BewertungMax() As Double
        Get
            Return mBewertungMax
        End Get
    End Property

End Class
