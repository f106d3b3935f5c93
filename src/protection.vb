''' <summary>
''' Decides whether the application may run: either a stored activation key passes the checksum in
''' RegistrationValid, or today is within 30 days of FirstRun. Callers assign FirstRun, LastRun and
''' ActivationKey before reading PassRegistration, TrialInfo or VerbleibendeZeit. If FirstRun is
''' left at Date's default, the day count is huge and the trial counts as over. Register validates
''' the key, then writes it under HKEY_LOCAL_MACHINE; the text properties turn the same state into
''' German user messages.
''' </summary>
Public Class protection

    ''' <summary>
    ''' Start of the 30-day trial window. Every trial calculation measures whole days from this
    ''' value.
    ''' </summary>
    Private mFirstRun As Date
    ''' <summary>
    ''' Compared against today so that a system clock set back before the last recorded run fails
    ''' the check.
    ''' </summary>
    Private mLastRun As Date
    Private mIsTrialPeriod As Boolean
    Private mActivationKey As String

    ''' <summary>
    ''' Registered keys pass at once. Otherwise a backdated clock fails, and day 0 through day 30
    ''' after FirstRun passes. After that, the trial form is shown modally and registration is
    ''' checked again.
    ''' </summary>
    Public ReadOnly Property PassRegistration() As Boolean
        Get
            Dim b As Boolean = False

            If Me.IsRegistered Then
                b = True
            Else

                If Today < Me.LastRun Then
                    MsgBox("Ungültiges Systemdatum ?!", MsgBoxStyle.Exclamation, "Lizenzüberprüfung")

                    b = False
                Else

                    If (Today - FirstRun).Days <= 30 Then
                        b = True
                    Else
                        If (Today - FirstRun).Days > 30 Then
                            frmTrialversion.ShowDialog()

                        End If
                        ' Read again after the dialog, since a key entered there and registered
                        ' can turn this into a pass.
                        If IsRegistered Then
                            b = True
                        Else
                            b = False
                        End If

                    End If


                End If
            End If

            Return b
        End Get
    End Property

    Public ReadOnly Property IsRegistered() As Boolean
        Get
            ' An empty key short-circuits here, so RegistrationValid never parses it.
            If mActivationKey <> "" AndAlso RegistrationValid Then Return True
            Return False
        End Get
    End Property

    Public Property FirstRun() As Date
        Get
            Return mFirstRun
        End Get
        Set(ByVal value As Date)
            mFirstRun = value
        End Set
    End Property

    Public Property LastRun() As Date
        Get
            Return mLastRun
        End Get
        Set(ByVal Wert As Date)
            mLastRun = Wert
           
        End Set
    End Property

    Public ReadOnly Property VerbleibendeZeit() As Integer
        Get
            Dim t As Integer = 0
            ' Uses the Date parts, so the time of day is ignored. For example, FirstRun 10 days
            ' ago gives 30 - 10 = 20, and 35 days ago gives -5.
            t = 30 - CInt((Today.Date - mFirstRun.Date).Days)
            Return t
        End Get
    End Property

    Public Property ActivationKey() As String
        Get
            Return mActivationKey
        End Get
        Set(ByVal value As String)
            mActivationKey = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so it is Object. The getter recomputes from FirstRun on each read
    ''' and overwrites mIsTrialPeriod, so a value passed to the setter is not what a later read
    ''' returns.
    ''' </summary>
    Public Property IsTrialPeriod()
        Get
            If (Today - FirstRun).Days <= 30 Then
                mIsTrialPeriod = True
            Else
                mIsTrialPeriod = False
            End If
            Return mIsTrialPeriod
        End Get
        Set(ByVal Wert)
            mIsTrialPeriod = Wert

        End Set
    End Property

    ''' <summary>
    ''' Writing under HKEY_LOCAL_MACHINE needs administrator rights. Every failure path clears
    ''' ActivationKey, so IsRegistered becomes False.
    ''' </summary>
    Public Sub Register()
        If Not UserIsAdmin() Then
            MsgBox("Sie benötigen Administratorenrechte.", MsgBoxStyle.Exclamation, My.Resources.MsgLizenz)
            ActivationKey = ""
        Else

            If RegistrationValid Then
                Try
                    Dim Key = "Software\MelraRo\HOAI-Honorarrechner 3.0"
                    Dim CheckKey As Microsoft.Win32.RegistryKey
                    ' Opened writable so SetValue can write; when the key is missing, it is
                    ' created instead.
                    CheckKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Key, True)
                    If CheckKey Is Nothing Then
                        'Key does not exist; so create it.
                        Dim MyKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(Key)
                        MyKey.SetValue("RegKey", ActivationKey)

                        MyKey.Close()
                    Else
                        CheckKey.SetValue("RegKey", ActivationKey)
                        CheckKey.Close()
                    End If

                Catch ex As Exception
                    MsgBox("Fehler beim Lizensieren.", MsgBoxStyle.Exclamation, My.Resources.MsgLizenz)
                    ActivationKey = ""
                End Try
            Else
                ActivationKey = ""
                MsgBox("Der Registrierungscode ist ungültig.", MsgBoxStyle.Exclamation, My.Resources.MsgLizenz)
            End If
        End If
       
    End Sub

    Public ReadOnly Property TrialInfo() As String
        Get
            Dim ti As String
            If IsRegistered Then
                ti = "Die Software ist ordnungsgemäß registriert."

            ElseIf IsTrialPeriod = False Then
                ti = "Der Testzeitraum von 30 Tagen ist überschritten. Bitte registrieren Sie die Software."
            Else
                ' Day count comes from VerbleibendeZeit, measured from FirstRun.
                ti = "Der Testzeitraum von 30 Tagen ist in " & CStr(VerbleibendeZeit) & " Tagen über- schritten. Bitte registrieren Sie die Software."
            End If
            Return ti
        End Get
    End Property

    Public ReadOnly Property TrialInfoTitel() As String
        Get
            If IsRegistered Then Return "Registrierte Version"
            Return "Testversion"
        End Get
    End Property

    ''' <summary>
    ''' The key is read as four 5-character groups. Mid returns a shorter or empty string when the
    ''' key is short, rather than throwing.
    ''' </summary>
    Public ReadOnly Property RegCodePart1() As String
        Get
            Return Mid(Me.ActivationKey, 1, 5)
        End Get
    End Property

    Public ReadOnly Property RegCodePart2() As String
        Get
            Return Mid(Me.ActivationKey, 6, 5)
        End Get
    End Property

    Public ReadOnly Property RegCodePart3() As String
        Get
            Return Mid(Me.ActivationKey, 11, 5)
        End Get
    End Property
    Public ReadOnly Property RegCodePart4() As String
        Get
            Return Mid(Me.ActivationKey, 16, 5)
        End Get
    End Property
    ''' <summary>
    ''' The first group, read as hexadecimal, gives D1. D2, D3 and D4 are derived from it, and
    ''' groups two to four must equal the first five hex digits of each.
    ''' </summary>
    Public ReadOnly Property RegistrationValid() As Boolean
        Get
            Dim D1 As Integer
            Dim D2 As Integer
            Dim D3 As Integer
            Dim D4 As Integer

            Dim P1 As Boolean
            Dim P2 As Boolean
            Dim P3 As Boolean
            Dim P4 As Boolean

            Try
                ' A first group that is not valid hexadecimal throws, and the key is rejected.
                D1 = Convert.ToInt32(Mid(Me.ActivationKey, 1, 5), 16)
            Catch ex As Exception
                Return False
            End Try

            ' Int truncates toward negative infinity, while CInt rounds halves to even; for
            ' example, CInt(2.5) is 2 and CInt(3.5) is 4.
            D2 = Int(D1 * 2.376)
            D3 = CInt((D1 + D2) / 2)
            D4 = Int(D3 * 5.83)

            P1 = False
            P2 = False
            P3 = False
            P4 = False

            ' Range is in decimal, inclusive at both ends.
            If D1 >= 100000 And D1 <= 1000000 Then
                P1 = True
            End If

            ' Hex returns uppercase digits with no leading zeros. Mid keeps at most the first
            ' five, so a longer value is compared only by its leading digits.
            If Mid(Hex(D2), 1, 5) = Mid(Me.ActivationKey, 6, 5) Then
                P2 = True
            End If

            If Mid(Hex(D3), 1, 5) = Mid(Me.ActivationKey, 11, 5) Then
                P3 = True
            End If

            If Mid(Hex(D4), 1, 5) = Mid(Me.ActivationKey, 16, 5) Then
                P4 = True
            End If

            If P1 And P2 And P3 And P4 Then
                Return True
            End If
            Return False

        End Get

    End Property


End Class
