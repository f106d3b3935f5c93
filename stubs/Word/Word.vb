' Stand-in for Microsoft Word, which can't be had here (no COM). The program creates it with
' CreateObject("Word.Application") and adds text to a new document; made visible, it writes the
' document as a text file into the temp folder and says where.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

<ProgId("Word.Application")>
Public Class Application

    Private mDocuments As New Documents

    Public ReadOnly Property Documents() As Documents
        Get
            Return mDocuments
        End Get
    End Property

    Public WriteOnly Property Visible() As Boolean
        Set(ByVal Wert As Boolean)
            If Not Wert OrElse mDocuments.Dokumente.Count = 0 Then Exit Property
            Dim Datei As String = Path.Combine(Path.GetTempPath(), "HOAI30-Word.txt")
            File.WriteAllText(Datei, mDocuments.Dokumente(mDocuments.Dokumente.Count - 1).Content.Text.Replace(vbCr, Environment.NewLine))
            MessageBox.Show("Das Dokument steht in " & Datei, "Word")
        End Set
    End Property

End Class

Public Class Documents

    Friend Dokumente As New List(Of Document)

    Public Function Add() As Document
        Dokumente.Add(New Document)
        Return Dokumente(Dokumente.Count - 1)
    End Function

End Class

Public Class Document

    Private mContent As New Range

    Public ReadOnly Property Content() As Range
        Get
            Return mContent
        End Get
    End Property

End Class

Public Class Range

    Friend Property Text() As String = ""

    Public Sub InsertAfter(ByVal Neu As String)
        Text &= Neu
    End Sub

End Class
