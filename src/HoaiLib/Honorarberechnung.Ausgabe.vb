Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO

''' <summary>
''' Saving and opening a calculation (.hbr), printing it and handing it to Excel and Word.
''' </summary>
Partial Public Class Honorarberechnung

    Private Const Dateifilter As String = "HOAI-Berechnung (*.hbr)|*.hbr"

    Private mDruckzeilen As List(Of String())
    Private mDruckzeile As Integer

    Private Sub Meldung(ByVal Text As String)
        If mShowMessages Then MsgBox(Text, MsgBoxStyle.Exclamation, "HOAI-Honorarrechner")
    End Sub

    Private Shared Function Zahl(ByVal Wert As Double) As String
        Return Wert.ToString("R", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A number as the data file and the .hbr file write it, with a point as decimal mark.
    ''' </summary>
    Friend Shared Function Zahl(ByVal Text As String) As Double
        Return Double.Parse(Text, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' With SaveAs, or while the calculation has no file yet, the file is asked for; a cancelled
    ''' dialog sets SaveToFileCanceld and writes nothing. The file holds one "Name=Wert" line a
    ''' value, numbers culture-independent.
    ''' </summary>
    Public Sub SaveToFile(ByVal SaveAs As Boolean)
        If SaveAs OrElse mUserFileName = "" Then
            Using Dialog As New SaveFileDialog
                Dialog.Filter = Dateifilter
                Dialog.DefaultExt = "hbr"
                If Dialog.ShowDialog() <> DialogResult.OK Then
                    mSaveToFileCanceld = True
                    Exit Sub
                End If
                mUserFileName = Dialog.FileName
            End Using
        End If

        Dim Inhalt As New List(Of String)
        With Tafel
            Inhalt.Add("Ausgabe=" & CInt(mAusgabeGewaehlt))
            Inhalt.Add("Tafel=" & mTafelCurrent)
            Inhalt.Add("Zone=" & .Zone)
            Inhalt.Add("HonorarsatzIndex=" & .HonorarsatzIndex)
            Inhalt.Add("Honorarsatz=" & Zahl(.HonorarsatzUser))
            Inhalt.Add("Eingangsangabe=" & Zahl(.Eingangsangabe))
            Inhalt.Add("LeistungsbildSub=" & .LeistungsbildSub)
            Inhalt.Add("Bewertung=" & String.Join(";", .Leistungsphasen.Select(Function(Phase) Zahl(Phase.Bewertung))))
            Inhalt.Add("Umbau=" & .Umbau & ";" & Zahl(.UmbauUser))
            Inhalt.Add("Wiederholungen=" & .Wiederholungen & ";" & Zahl(.WiederholungUser))
            Inhalt.Add("Fortschreibung=" & CInt(.FortschreibungGewaehlt))
        End With
        Inhalt.Add("BesondereLeistungen=" & Zahl(mBesondereLeistungen))
        Inhalt.Add("BesondereLeistungenNebenkostenwirksam=" & mBesondereLeistungenNebenkostenwirksam)
        Inhalt.Add("Nebenkostensatz=" & Zahl(mNebenkostensatz))
        Inhalt.Add("Mehrwertsteuersatz=" & Zahl(mMehrwertsteuersatz))

        Try
            File.WriteAllLines(mUserFileName, Inhalt)
        Catch ex As Exception
            Meldung("Die Datei konnte nicht gespeichert werden." & vbCrLf & ex.Message)
            mSaveToFileCanceld = True
            Exit Sub
        End Try
        mSaveToFileCanceld = False
        mDataChanged = False
    End Sub

    ''' <summary>
    ''' Opens a saved calculation: from the open dialog, or from UserFileName when the program was
    ''' started with a file. A file that can't be read leaves the calculation as it was.
    ''' </summary>
    Public Sub LoadFromFile(ByVal FromCommandLine As Boolean)
        Dim Dateiname As String = mUserFileName
        If Not FromCommandLine Then
            Using Dialog As New OpenFileDialog
                Dialog.Filter = Dateifilter
                If Dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dateiname = Dialog.FileName
            End Using
        End If

        ' The values go into a new list of the file's edition first, so that a file that can't
        ' be read changes nothing.
        Dim Geaendert As Boolean = mDataChanged
        Dim Werte As New Dictionary(Of String, String)
        Dim Ausgabe As enumAusgabe
        Dim Liste As List(Of Honorartafel)
        Dim Sonstiges() As Double
        Try
            For Each Zeile As String In File.ReadAllLines(Dateiname)
                Werte.Add(Zeile.Substring(0, Zeile.IndexOf("=")), Zeile.Substring(Zeile.IndexOf("=") + 1))
            Next
            Ausgabe = CInt(Werte("Ausgabe"))
            If Ausgabe < enumAusgabe.HOAI1991 OrElse Ausgabe > enumAusgabe.HOAI2009 Then Throw New InvalidDataException()
            Liste = Tafeln(If(Ausgabe = enumAusgabe.HOAI2009, "2009", "2002"))
            With Liste(CInt(Werte("Tafel")))
                .Zone = CShort(Werte("Zone"))
                If .Zone >= .Zonen.Count OrElse CInt(Werte("HonorarsatzIndex")) > 7 Then Throw New InvalidDataException()
                .HonorarsatzIndex = CShort(Werte("HonorarsatzIndex"))
                .Honorarsatz = Zahl(Werte("Honorarsatz"))
                .Eingangsangabe = Zahl(Werte("Eingangsangabe"))
                .LeistungsbildSub = Boolean.Parse(Werte("LeistungsbildSub"))
                Dim Bewertungen() As String = Werte("Bewertung").Split(";"c)
                For i As Integer = 0 To Math.Min(Bewertungen.Length, .Leistungsphasen.Count) - 1
                    .Leistungsphasen(i).Bewertung = Zahl(Bewertungen(i))
                Next
                .Umbau = Boolean.Parse(Werte("Umbau").Split(";"c)(0))
                .UmbauUser = Zahl(Werte("Umbau").Split(";"c)(1))
                .Wiederholungen = Boolean.Parse(Werte("Wiederholungen").Split(";"c)(0))
                .WiederholungUser = Zahl(Werte("Wiederholungen").Split(";"c)(1))
                .FortschreibungGewaehlt = CInt(Werte("Fortschreibung"))
            End With
            Sonstiges = {Zahl(Werte("BesondereLeistungen")), Zahl(Werte("Nebenkostensatz")), Zahl(Werte("Mehrwertsteuersatz"))}
            mBesondereLeistungenNebenkostenwirksam = Boolean.Parse(Werte("BesondereLeistungenNebenkostenwirksam"))
        Catch ex As Exception
            mDataChanged = Geaendert
            Meldung("Die Datei " & Dateiname & " konnte nicht gelesen werden.")
            Exit Sub
        End Try

        mHonorartafeln.Clear()
        mHonorartafeln.AddRange(Liste)
        AusgabeGewaehlt = Ausgabe
        mTafelCurrent = CShort(Werte("Tafel"))
        mBesondereLeistungen = Sonstiges(0)
        mNebenkostensatz = Sonstiges(1)
        mMehrwertsteuersatz = Sonstiges(2)
        mUserFileName = Dateiname
        mDataChanged = False
    End Sub

    ''' <summary>
    ''' The calculation as the window shows it, one line a value: label and value.
    ''' </summary>
    Private Function Berechnungszeilen() As List(Of String())
        Dim Zeilen As New List(Of String())
        With Tafel
            Dim Geld As String = .Waehrung
            Zeilen.Add({"HOAI-Ausgabe", "HOAI " & mAusgabeGewaehlt.ToString().Substring(4)})
            Zeilen.Add({"Honorartafel", .Paragraph & " " & .Leistungsbild})
            Zeilen.Add({.Eingangswert, Format(.Eingangsangabe, "#,##0.00") & .Eingangseinheit})
            Zeilen.Add({"Honorarzone", .Zonen(.Zone).Zone})
            Zeilen.Add({"Honorarsatz", Format(.Honorarsatz, "#,##0.00 %")})
            Zeilen.Add({"Grundhonorar", Format(.Grundhonorar, "#,##0.00") & Geld})
            For i As Integer = 0 To .Leistungsphasen.Count - 1
                Dim Phase As Leistungsphase = .Leistungsphasen(i)
                Zeilen.Add({"Lph " & (i + 1) & " " & Phase.Bezeichnung & " (" & Format(Phase.Bewertung, "#,##0.0") & " v.H.)", Format(Phase.Bewertung / 100 * .Grundhonorar, "#,##0.00") & Geld})
            Next
            Zeilen.Add({"Leistungsphasen " & Format(.LeistungsphasenGesamtbewertung, "#,##0.0") & " v.H.", Format(.GrundhonorarBewertet, "#,##0.00") & Geld})
            If .Umbau Then Zeilen.Add({"Umbauten / Modernisierungen " & Format(.UmbauUser, "#,##0.00 %"), Format(.UmbauHonorar, "#,##0.00") & Geld})
            If .Wiederholungen Then Zeilen.Add({"Wiederholungen " & Format(.WiederholungUser, "#,##0.00 %"), Format(.WiederholungHonorar, "#,##0.00") & Geld})
            Zeilen.Add({"Honorar", Format(.GrundhonorarGemindert, "#,##0.00") & Geld})
            Zeilen.Add({"Besondere Leistungen", Format(mBesondereLeistungen, "#,##0.00") & Geld})
            Zeilen.Add({"Zwischensumme", Format(Zwischensumme, "#,##0.00") & Geld})
            Zeilen.Add({"Nebenkosten " & Format(mNebenkostensatz, "#,##0.00 %"), Format(Nebenkosten, "#,##0.00") & Geld})
            Zeilen.Add({"Nettohonorar", Format(Nettohonorar, "#,##0.00") & Geld})
            Zeilen.Add({"Mehrwertsteuer " & Format(mMehrwertsteuersatz, "#,##0.00 %"), Format(Mehrwertsteuer, "#,##0.00") & Geld})
            Zeilen.Add({"Bruttohonorar", Format(Bruttohonorar, "#,##0.00") & Geld})
        End With
        Return Zeilen
    End Function

    ''' <summary>
    ''' Prints the calculation on the printer the user chooses; with PrintRechenweg also how the
    ''' base fee was found. A cancelled dialog prints nothing.
    ''' </summary>
    Public Sub BerechnungDrucken()
        Using Dokument As New PrintDocument, Dialog As New PrintDialog
            Dialog.Document = Dokument
            If Dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            mDruckzeilen = Berechnungszeilen()
            If mPrintRechenweg Then
                mDruckzeilen.Add({"", ""})
                mDruckzeilen.AddRange(Tafel.Rechenweg())
            End If
            mDruckzeile = 0
            Dokument.DocumentName = "HOAI-Honorarberechnung"
            AddHandler Dokument.PrintPage, AddressOf DruckSeite
            Try
                Dokument.Print()
            Catch ex As Exception
                Meldung("Fehler beim Drucken: " & ex.Message)
            End Try
        End Using
    End Sub

    Private Sub DruckSeite(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Drawn in points; margins and PageBounds are in hundredths of an inch. The font's size is
        ' given in world units (points here), which no screen resolution converts. A label wraps
        ' before the value column, a value before the right margin, as wide as the left one.
        Const Punkte As Single = 0.72F
        e.Graphics.PageUnit = GraphicsUnit.Point
        Using Schrift As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.World)
            Dim Spalten() As RectangleF = {New RectangleF(mPageBorderLeft * Punkte, 0, 350 * Punkte, 0), New RectangleF((mPageBorderLeft + 360) * Punkte, 0, (e.PageBounds.Width - 2 * mPageBorderLeft - 360) * Punkte, 0)}
            Dim y As Single = mPageBorderTop * Punkte
            Do While mDruckzeile < mDruckzeilen.Count
                Dim Hoehe As Single = Schrift.GetHeight(e.Graphics)
                For i As Integer = 0 To 1
                    Hoehe = Math.Max(Hoehe, e.Graphics.MeasureString(mDruckzeilen(mDruckzeile)(i), Schrift, CInt(Spalten(i).Width)).Height)
                Next
                If y + Hoehe > (e.PageBounds.Bottom - mPageBorderTop) * Punkte Then
                    e.HasMorePages = True
                    Exit Sub
                End If
                For i As Integer = 0 To 1
                    e.Graphics.DrawString(mDruckzeilen(mDruckzeile)(i), Schrift, Brushes.Black, New RectangleF(Spalten(i).X, y, Spalten(i).Width, Hoehe))
                Next
                y += Hoehe
                mDruckzeile += 1
            Loop
        End Using
    End Sub

    ''' <summary>
    ''' Writes the calculation into the first sheet of a new Excel workbook, one line a row.
    ''' </summary>
    Public Sub ExportToExcel()
        Try
            Dim Excel As Object = CreateObject("Excel.Application")
            Dim Blatt As Object = Excel.Workbooks.Add().Worksheets(1)
            Dim Zeile As Integer = 0
            For Each Posten As String() In Berechnungszeilen()
                Zeile += 1
                Blatt.Cells(Zeile, 1).Value = Posten(0)
                Blatt.Cells(Zeile, 2).Value = Posten(1)
            Next
            Excel.Visible = True
        Catch ex As Exception
            Meldung("Excel konnte nicht gestartet werden.")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the calculation into a new Word document, one line a paragraph.
    ''' </summary>
    Public Sub ExportToWord()
        Try
            Dim Word As Object = CreateObject("Word.Application")
            Dim Dokument As Object = Word.Documents.Add()
            For Each Posten As String() In Berechnungszeilen()
                Dokument.Content.InsertAfter(Posten(0) & vbTab & Posten(1) & vbCr)
            Next
            Word.Visible = True
        Catch ex As Exception
            Meldung("Word konnte nicht gestartet werden.")
        End Try
    End Sub

End Class
