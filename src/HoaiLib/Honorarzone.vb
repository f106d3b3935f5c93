''' <summary>
''' One zone of a fee table, with the text the zone combo shows.
''' </summary>
Public Class Honorarzone

    Private mZone As String

    Public Sub New(ByVal kZone As String)
        mZone = kZone
    End Sub

    Public ReadOnly Property Zone() As String
        Get
            Return mZone
        End Get
    End Property

End Class
