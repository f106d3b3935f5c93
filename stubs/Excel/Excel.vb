' Stand-in for Microsoft Excel, which can't be had here (no COM). The program creates it with
' CreateObject("Excel.Application") and fills cells of a new workbook's first sheet; made visible,
' it writes that sheet as a CSV file into the temp folder and says where.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

<ProgId("Excel.Application")>
Public Class Application

    Private mWorkbooks As New Workbooks

    Public ReadOnly Property Workbooks() As Workbooks
        Get
            Return mWorkbooks
        End Get
    End Property

    Public WriteOnly Property Visible() As Boolean
        Set(ByVal Wert As Boolean)
            If Not Wert OrElse mWorkbooks.Mappen.Count = 0 Then Exit Property
            Dim Datei As String = Path.Combine(Path.GetTempPath(), "HOAI30-Excel.csv")
            Dim Zeilen As New List(Of String)
            For Each Zeile As List(Of Range) In mWorkbooks.Mappen(mWorkbooks.Mappen.Count - 1).Worksheets(1).Zeilen
                Zeilen.Add(String.Join(";", Zeile.Select(Function(Zelle) """" & CStr(Zelle.Value).Replace("""", """""") & """")))
            Next
            File.WriteAllLines(Datei, Zeilen)
            MessageBox.Show("Die Tabelle steht in " & Datei, "Excel")
        End Set
    End Property

End Class

Public Class Workbooks

    Friend Mappen As New List(Of Workbook)

    Public Function Add() As Workbook
        Mappen.Add(New Workbook)
        Return Mappen(Mappen.Count - 1)
    End Function

End Class

Public Class Workbook

    Private mBlatt As New Worksheet

    Public ReadOnly Property Worksheets(ByVal Index As Integer) As Worksheet
        Get
            Return mBlatt
        End Get
    End Property

End Class

Public Class Worksheet

    Friend Zeilen As New List(Of List(Of Range))

    ''' <summary>
    ''' The cell in row Zeile and column Spalte, both counted from 1.
    ''' </summary>
    Public ReadOnly Property Cells(ByVal Zeile As Integer, ByVal Spalte As Integer) As Range
        Get
            Do While Zeilen.Count < Zeile
                Zeilen.Add(New List(Of Range))
            Loop
            Do While Zeilen(Zeile - 1).Count < Spalte
                Zeilen(Zeile - 1).Add(New Range)
            Loop
            Return Zeilen(Zeile - 1)(Spalte - 1)
        End Get
    End Property

End Class

Public Class Range

    Public Property Value() As Object = ""

End Class
