''' <summary>
''' One row of a fee table: the input value in Spalte0, then von and bis for each zone.
''' </summary>
Public Class Honorarzeile

    Private mSpalten() As Double

    Public Sub New(ByVal kSpalten() As Double)
        mSpalten = kSpalten
    End Sub

    Public ReadOnly Property Spalte0() As Double
        Get
            Return mSpalten(0)
        End Get
    End Property

    Friend ReadOnly Property Spalten() As Double()
        Get
            Return mSpalten
        End Get
    End Property

End Class
