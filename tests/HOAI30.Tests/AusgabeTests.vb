Imports System.IO
Imports HOAI30

''' <summary>
''' Printing the calculation (to the PDF printer) and exporting it to the Excel and Word stand-ins.
''' </summary>
Public Class AusgabeTests

    ''' <summary>
    ''' Prints through the toolbar's button on the default printer and returns the text of the PDF
    ''' that cups-pdf writes.
    ''' </summary>
    Private Function Drucken(ByVal Fenster As frmMain) As String
        ' cups-pdf writes into the PDF folder in the user's home; older PDFs are deleted first, so
        ' the first PDF found below can only come from this print.
        Dim Ordner As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(Ordner)
        For Each Alt As String In Directory.GetFiles(Ordner, "*.pdf")
            File.Delete(Alt)
        Next
        ' The print dialog is answered with OK; the PDF is then waited for.
        Beantworten(Sub() Fenster.tsbDrucken.PerformClick(), DialogResult.OK)
        ' Up to 150 checks 200 ms apart, about 30 seconds, before the timeout below.
        For i As Integer = 1 To 150
            Dim Dateien() As String = Directory.GetFiles(Ordner, "*.pdf")
            If Dateien.Length > 0 Then
                ' The file may show up while it is still being written; the half second lets it
                ' finish before pdftotext reads it.
                Threading.Thread.Sleep(500)
                ' -layout keeps label and amount on one line, which the \s+ in the patterns relies
                ' on. "-" sends the text to standard output, read as UTF-8 so that €, § and
                ' umlauts come through.
                Using Lesen As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Dateien(0) & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
                    Return Lesen.StandardOutput.ReadToEnd()
                End Using
            End If
            Threading.Thread.Sleep(200)
        Next
        Throw New TimeoutException("Kein PDF in " & Ordner)
    End Function

    <Fact>
    Public Sub DruckZeigtDieBerechnungUndAufWunschDenRechenweg()
        Dim Fenster = Gebaeude()
        Standard.MyHonorarberechnung.PrintRechenweg = False
        Dim Seite As String = Drucken(Fenster)
        Assert.Matches("Honorartafel\s+§ 34 Gebäude und raumbildende Ausbauten\n", Seite)
        Assert.Matches("Honorarzone\s+Zone III", Seite)
        Assert.Matches("Bauüberwachung – \(31,0 v\.H\.\)\s+15\.086,77 €", Seite)
        Assert.Matches("Grundhonorar\s+48.667,00 €", Seite)
        Assert.Matches("Nettohonorar\s+51.100,35 €", Seite)
        Assert.Matches("Bruttohonorar\s+60.809,42 €", Seite)
        Assert.DoesNotContain("Rechenweg", Seite)

        ' With the Rechenweg on and 750 000 €, the page shows both table rows and the range
        ' halfway between them: (48 667 + 87 112) / 2 = 67 889,50 and (61 464 + 109 650) / 2 = 85
        ' 557,00.
        Standard.MyHonorarberechnung.PrintRechenweg = True
        Eingeben(Fenster.txtEingangsangabe, "750.000")
        Seite = Drucken(Fenster)
        Assert.Contains("Rechenweg des Grundhonorars", Seite)
        Assert.Matches("Tafelzeile 500.000,00 €\s+von 48.667,00 bis 61.464,00 €", Seite)
        Assert.Matches("Tafelzeile 1.000.000,00 €\s+von 87.112,00 bis 109.650,00 €", Seite)
        Assert.Matches("bei 750.000,00 €\s+von 67.889,50 bis 85.557,00 €", Seite)
    End Sub

    <Fact>
    Public Sub ExcelBekommtDieZeilenDerBerechnung()
        Dim Fenster = Gebaeude()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), "HOAI30-Excel.csv")
        File.Delete(Datei)
        Assert.Contains("Excel", Beantworten(Sub() Fenster.tsbExportToExcel.PerformClick(), DialogResult.OK))
        Dim Zeilen() As String = File.ReadAllLines(Datei)
        Assert.Contains("""Grundhonorar"";""48.667,00 €""", Zeilen)
        Assert.Contains("""Lph 1 Grundlagenermittlung (3,0 v.H.)"";""1.460,01 €""", Zeilen)
        Assert.Contains("""Bruttohonorar"";""60.809,42 €""", Zeilen)
    End Sub

    <Fact>
    Public Sub WordBekommtDieZeilenDerBerechnung()
        Dim Fenster = Gebaeude()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), "HOAI30-Word.txt")
        File.Delete(Datei)
        Assert.Contains("Word", Beantworten(Sub() Fenster.tsbExportToWord.PerformClick(), DialogResult.OK))
        Dim Zeilen() As String = File.ReadAllLines(Datei)
        Assert.Contains("Honorartafel" & vbTab & "§ 34 Gebäude und raumbildende Ausbauten", Zeilen)
        Assert.Contains("Nettohonorar" & vbTab & "51.100,35 €", Zeilen)
    End Sub

End Class
