''' <summary>
''' Dialog that shows the trial status and takes a four-part registration code, working through the
''' shared Standard.MyProtection object. On load it fills the title and trial text from that object,
''' then shows either the stored code locked or empty editable fields. OK joins the parts into the
''' activation key and calls Register.
''' </summary>
Public Class frmTrialversion

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' If every part is empty, the dialog just closes and the protection state is left
        ' untouched.
        If txtRegCodePart1.Text & txtRegCodePart2.Text & txtRegCodePart3.Text & txtRegCodePart4.Text = "" Then
            Me.Close()
            Exit Sub
        End If
        ' A key is written and Register called only while no activation key is stored, so an
        ' existing key is never overwritten here.
        If Standard.MyProtection.ActivationKey = "" Then
            Standard.MyProtection.ActivationKey = txtRegCodePart1.Text & txtRegCodePart2.Text & txtRegCodePart3.Text & txtRegCodePart4.Text
            Standard.MyProtection.Register()
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LinkLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel1.Click
        ' If starting the browser throws, a message box reports it instead.
        Try
            System.Diagnostics.Process.Start("http://www.melraro.de")
        Catch ex As Exception
            MessageBox.Show("Fehler beim öffnen der Website")
        End Try
    End Sub

    Private Sub frmTrialversion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblVersion.Text = Standard.MyProtection.TrialInfoTitel
        txtTestzeitraum.Text = Standard.MyProtection.TrialInfo
        ' Registered installs show their stored code read-only; otherwise the fields are cleared
        ' for entry.
        If Standard.MyProtection.IsRegistered = True Then
            txtRegCodePart1.ReadOnly = True
            txtRegCodePart2.ReadOnly = True
            txtRegCodePart3.ReadOnly = True
            txtRegCodePart4.ReadOnly = True
            txtRegCodePart1.Text = Standard.MyProtection.RegCodePart1
            txtRegCodePart2.Text = Standard.MyProtection.RegCodePart2
            txtRegCodePart3.Text = Standard.MyProtection.RegCodePart3
            txtRegCodePart4.Text = Standard.MyProtection.RegCodePart4
        Else
            txtRegCodePart1.ReadOnly = False
            txtRegCodePart2.ReadOnly = False
            txtRegCodePart3.ReadOnly = False
            txtRegCodePart4.ReadOnly = False
            txtRegCodePart1.Text = ""
            txtRegCodePart2.Text = ""
            txtRegCodePart3.Text = ""
            txtRegCodePart4.Text = ""
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
