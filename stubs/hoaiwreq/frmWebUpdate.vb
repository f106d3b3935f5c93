' Stand-in for the maker's update library hoaiwreq, whose dialog asks the maker's update server.
' Neither can be had here: this dialog shows the running program's version, says that no update
' server is configured, and closes on OK.
Imports System.Drawing
Imports System.Windows.Forms

Public Class frmWebUpdate
    Inherits Form

    Public Sub New()
        Text = "Web-Update"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(300, 110)
        MaximizeBox = False
        MinimizeBox = False

        Dim Hinweis As New Label
        Hinweis.Location = New Point(12, 12)
        Hinweis.Size = New Size(276, 50)
        Hinweis.Text = "Installierte Version: " & Application.ProductVersion & vbCrLf & "Es ist kein Update-Server eingerichtet."
        Controls.Add(Hinweis)

        Dim OK_Button As New Button
        OK_Button.Text = "OK"
        OK_Button.DialogResult = DialogResult.OK
        OK_Button.Location = New Point(213, 75)
        Controls.Add(OK_Button)
        AcceptButton = OK_Button
    End Sub

End Class
