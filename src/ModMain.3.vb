' Decides whether the current operator may perform a numbered action and, when a check is needed,
' opens a fingerprint or password dialog for it. The operator is described by the shared string
' Quien_es: its first two characters are a role code and the rest is a row of digit flags, one per
' privilege position. ValidarPrivilegios maps an action code to a flag position for each role and
' reads that flag through CalcPrivilegios. Seguro uses the shared settings WhitoutSafe,
' UsarBiometricFingerKey and NoBiometricHere to choose between prompting and calling Seguridad
' directly. Quien_es must already hold the role code before either check is called, since both
' methods slice it with no length checks.
Option Strict Off
Option Explicit On
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports ZXing
Imports System.Web.Script.Serialization
Imports System.Data.SqlClient
Imports System.Net.Sockets

Partial Module ModMain
    ''' <summary>
    ''' Takes an action code and a description and passes both to whichever dialog is shown, or to
    ''' Seguridad when no prompt is needed.
    ''' </summary>
    Friend Function Seguro(ByVal CodEA As Short, ByVal Edescribe As String) As Boolean

        ' HrespA is shared module state; it is reset before any dialog opens so that a value from
        ' an earlier check does not carry into this one.
        HrespA = False
        Dim NoEsta As Boolean
        Dim permiso As String
        Dim Permiso25 As String
        Dim UsarHuella As Boolean

        ' Only the two-character role prefix matters here; for an operator string starting "25",
        ' permiso is "25".
        permiso = Microsoft.VisualBasic.Left(Quien_es, 2)
        Permiso25 = Microsoft.VisualBasic.Left(Quien_esDiarioOper, 2)
        ' Prompting is the default: the operator is asked to identify unless the bypass rule below
        ' clears NoEsta.
        NoEsta = True


        ' Bypass rule: when WhitoutSafe is set and the role is 25 or 24, every action goes
        ' straight to Seguridad except action 22, which still prompts. For any other role, or with
        ' WhitoutSafe off, NoEsta stays True. Example: WhitoutSafe True, Quien_es starting "24"
        ' and CodEA 5 give NoEsta False, so no dialog is shown.
        If (WhitoutSafe = True And permiso = "25") Or (WhitoutSafe = True And permiso = "24") Then
            If CodEA = 22 Then NoEsta = True Else NoEsta = False
        End If

        If NoEsta Then
            UsarHuella = False
            ' Fingerprint is chosen only when the biometric setting is positive and the action
            ' code is above 1, so codes 0 and 1 go to the password dialog. The next two lines turn
            ' it off when WhitoutSafe or NoBiometricHere is set, and those vetoes win because they
            ' run last.
            If UsarBiometricFingerKey > 0 And CodEA > 1 Then UsarHuella = True
            If WhitoutSafe = True Then UsarHuella = False
            If NoBiometricHere = True Then UsarHuella = False
            If UsarHuella = True Then
                ' The action code and description go onto the dialog before ShowDialog, which
                ' blocks until the dialog closes, so they must be set first. Option Strict Off
                ' lets the integer 0 be stored into the label text as "0".
                HuellaReader.Tag = CodEA
                HuellaReader.LblAccion.Text = 0
                HuellaReader.LblAccion.Tag = Edescribe
                HuellaReader.ShowDialog()
            Else
                ' The password path follows the fingerprint path: the code goes on the form Tag
                ' and the description on the lblpasw label Tag.
                Password.Tag = CodEA
                Password.lblpasw.Tag = Edescribe
                Password.ShowDialog()
            End If
        Else
            ' Bypassed actions skip both dialogs and go directly to Seguridad with the same code
            ' and description.
            Seguridad(CodEA, Edescribe)
        End If
    End Function
    ''' <summary>
    ''' Reads one flag from a string of digits. ubica is a zero-based position, hence the +1 for the
    ''' one-based Mid. Example: listo "0110" with ubica 1 reads "1" and returns True; with ubica 0
    ''' it reads "0" and returns False. A negative ubica makes Mid throw.
    ''' </summary>
    Public Function CalcPrivilegios(ByVal listo As String, ByVal ubica As Integer) As Boolean
        Dim config As Integer

        ' Past the end of listo, Mid returns an empty string, and CInt throws on that, just as it
        ' does on a letter. The position must therefore exist and hold a digit.
        config = CInt(Microsoft.VisualBasic.Mid(listo, ubica + 1, 1))
        ' Only the digit 1 grants; 0 and the digits 2 to 9 all give False.
        If config = 1 Then CalcPrivilegios = True Else CalcPrivilegios = False

    End Function
    ''' <summary>
    ''' Answers whether the operator in Quien_es may use action ubica. The role prefix picks a
    ''' branch. Inside a branch, an action is granted outright, denied outright, or looked up in the
    ''' flag row Oppp at a position set by that branch. The same action code maps to different
    ''' positions per role: action 78 reads position 1 for role 22 but position 4 for role 19. A
    ''' flag row is therefore only meaningful together with its role.
    ''' </summary>
    Friend Function ValidarPrivilegios(ByVal ubica As Integer) As Boolean
        Dim Ownr As String
        Dim Oppp As String

        ' Ownr is a string. The comparisons below against numbers work because Option Strict Off
        ' converts it to a number first, so a non-numeric prefix throws instead of falling to the
        ' last branch.
        Ownr = Microsoft.VisualBasic.Left(Quien_es, 2)
        ' Oppp is everything after the two-character prefix, so flag position 0 is the third
        ' character of Quien_es. For example, Quien_es "24101" gives Ownr "24" and Oppp "101".
        Oppp = Microsoft.VisualBasic.Mid(Quien_es, 3)
        ' Role 25 is granted every action without any flag being read.
        If Ownr = 25 Then
            ValidarPrivilegios = True
        ElseIf Ownr = 24 Then
            ValidarPrivilegios = False
            ' Select Case stops at the first matching case, so an action listed in a flag case
            ' never reaches the deny list or Case Else further down.
            Select Case ubica
                Case 1
                    If CalcPrivilegios(Oppp, 0) = True Then
                        ValidarPrivilegios = True
                    End If
                ' Actions 9 and 84 share flag position 1, so one flag controls both.
                Case 9, 84
                    If CalcPrivilegios(Oppp, 1) = True Then
                        ValidarPrivilegios = True
                    End If
                ' Example: Quien_es "24001" with ubica 35 reads Oppp position 2, the "1", and
                ' grants. With ubica 33 it would read position 3, past the end of "001", and
                ' CalcPrivilegios would throw. The flag row must reach the highest position this
                ' branch reads, which is 26.
                Case 35
                    If CalcPrivilegios(Oppp, 2) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 33
                    If CalcPrivilegios(Oppp, 3) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 47
                    If CalcPrivilegios(Oppp, 4) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 48
                    If CalcPrivilegios(Oppp, 5) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 51
                    If CalcPrivilegios(Oppp, 6) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 29
                    If CalcPrivilegios(Oppp, 7) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 58
                    If CalcPrivilegios(Oppp, 8) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 8
                    If CalcPrivilegios(Oppp, 9) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 59
                    If CalcPrivilegios(Oppp, 10) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 57
                    If CalcPrivilegios(Oppp, 11) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 60
                    If CalcPrivilegios(Oppp, 12) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 55
                    If CalcPrivilegios(Oppp, 13) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 43
                    If CalcPrivilegios(Oppp, 14) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 11
                    If CalcPrivilegios(Oppp, 15) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 72
                    If CalcPrivilegios(Oppp, 16) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 80
                    If CalcPrivilegios(Oppp, 17) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 70
                    If CalcPrivilegios(Oppp, 18) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 89
                    If CalcPrivilegios(Oppp, 19) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 90
                    If CalcPrivilegios(Oppp, 20) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 41
                    If CalcPrivilegios(Oppp, 21) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 113
                    If CalcPrivilegios(Oppp, 22) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 105
                    If CalcPrivilegios(Oppp, 23) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 12
                    If CalcPrivilegios(Oppp, 24) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 36
                    If CalcPrivilegios(Oppp, 25) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 121
                    If CalcPrivilegios(Oppp, 26) = True Then
                        ValidarPrivilegios = True
                    End If
                ' These actions are always denied to role 24, whatever its flags say.
                Case 3, 26, 27, 28, 50, 69, 71, 77, 79, 85
                    ValidarPrivilegios = False
                ' Any action not named in this branch is granted to role 24, while the other
                ' restricted roles deny in their Case Else. A new action code is therefore open to
                ' role 24 unless a case is added here.
                Case Else
                    ValidarPrivilegios = True
            End Select
        ElseIf Ownr = 23 Then
            ValidarPrivilegios = False
            Select Case ubica
                ' Position 1 is the only flag read for role 23, so its flag row needs at least two
                ' characters when action 1000 is checked.
                Case 1000
                    If CalcPrivilegios(Oppp, 1) = True Then
                        ValidarPrivilegios = True
                    End If
                ' Listed actions are granted with no flag check, and everything else is denied.
                Case 2, 7, 10, 14, 17, 18, 20, 31, 34, 37, 38, 40, 49, 70, 74, 75, 78, 80, 81, 83, 102, 103, 108
                    ValidarPrivilegios = True
                Case Else
                    ValidarPrivilegios = False
            End Select
        ElseIf Ownr = 22 Then
            ValidarPrivilegios = False
            Select Case ubica
                Case 22
                    If CalcPrivilegios(Oppp, 0) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 78
                    If CalcPrivilegios(Oppp, 1) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 24
                    If CalcPrivilegios(Oppp, 2) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 76
                    If CalcPrivilegios(Oppp, 3) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 25
                    If CalcPrivilegios(Oppp, 4) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 41
                    If CalcPrivilegios(Oppp, 5) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 21
                    If CalcPrivilegios(Oppp, 6) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 16
                    If CalcPrivilegios(Oppp, 7) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 66
                    If CalcPrivilegios(Oppp, 8) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 20
                    If CalcPrivilegios(Oppp, 9) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 75
                    If CalcPrivilegios(Oppp, 10) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 10
                    If CalcPrivilegios(Oppp, 12) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 67
                    If CalcPrivilegios(Oppp, 13) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 2
                    If CalcPrivilegios(Oppp, 14) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 63
                    If CalcPrivilegios(Oppp, 15) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 31
                    If CalcPrivilegios(Oppp, 16) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 42
                    If CalcPrivilegios(Oppp, 17) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 52
                    If CalcPrivilegios(Oppp, 18) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 30
                    If CalcPrivilegios(Oppp, 19) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 86
                    If CalcPrivilegios(Oppp, 20) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 87
                    If CalcPrivilegios(Oppp, 21) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 92
                    If CalcPrivilegios(Oppp, 22) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 99
                    If CalcPrivilegios(Oppp, 23) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 103
                    If CalcPrivilegios(Oppp, 24) = True Then
                        ValidarPrivilegios = True
                    End If
                ' Action codes of 1000 and above also have flag positions here: the role-22 map
                ' places 1000, 1001 and 1002 at positions 25, 35 and 32.
                Case 1000
                    If CalcPrivilegios(Oppp, 25) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 111
                    If CalcPrivilegios(Oppp, 26) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 17
                    If CalcPrivilegios(Oppp, 27) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 37
                    If CalcPrivilegios(Oppp, 28) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 108
                    If CalcPrivilegios(Oppp, 29) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 114
                    If CalcPrivilegios(Oppp, 30) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 115
                    If CalcPrivilegios(Oppp, 31) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 1002
                    If CalcPrivilegios(Oppp, 32) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 116
                    If CalcPrivilegios(Oppp, 33) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 117
                    If CalcPrivilegios(Oppp, 34) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 1001
                    If CalcPrivilegios(Oppp, 35) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 118
                    If CalcPrivilegios(Oppp, 36) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 23
                    If CalcPrivilegios(Oppp, 37) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 119
                    If CalcPrivilegios(Oppp, 38) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 106
                    If CalcPrivilegios(Oppp, 39) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 104
                    If CalcPrivilegios(Oppp, 40) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 5
                    If CalcPrivilegios(Oppp, 41) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 13
                    If CalcPrivilegios(Oppp, 42) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 120
                    If CalcPrivilegios(Oppp, 43) = True Then
                        ValidarPrivilegios = True
                    End If
                Case Else
                    ValidarPrivilegios = False
            End Select
        ElseIf Ownr = 20 Then
            ValidarPrivilegios = False
            Select Case ubica
                ' Example: role 20 with ubica 3 is granted, though role 24 denies action 3
                ' outright, so the same code can get opposite answers for different roles.
                Case 1, 2, 3, 4, 6, 26, 27, 28, 38, 45, 49, 50, 51, 54, 57, 60, 64, 69, 71, 76, 77, 82, 85, 86
                    ValidarPrivilegios = True
                Case Else
                    ValidarPrivilegios = False
            End Select
        ElseIf Ownr = 19 Then
            ValidarPrivilegios = False
            Select Case ubica
                Case 42
                    If CalcPrivilegios(Oppp, 1) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 22
                    If CalcPrivilegios(Oppp, 2) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 86
                    If CalcPrivilegios(Oppp, 3) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 78
                    If CalcPrivilegios(Oppp, 4) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 87
                    If CalcPrivilegios(Oppp, 5) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 20
                    If CalcPrivilegios(Oppp, 6) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 5
                    If CalcPrivilegios(Oppp, 7) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 75
                    If CalcPrivilegios(Oppp, 8) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 2
                    If CalcPrivilegios(Oppp, 9) = True Then
                        ValidarPrivilegios = True
                    End If
                ' Role 19 places 1002, 1001 and 1000 at positions 10, 16 and 26, which differs
                ' from the role-22 layout.
                Case 1002
                    If CalcPrivilegios(Oppp, 10) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 7
                    If CalcPrivilegios(Oppp, 11) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 62
                    If CalcPrivilegios(Oppp, 12) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 10
                    If CalcPrivilegios(Oppp, 14) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 115
                    If CalcPrivilegios(Oppp, 15) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 1001
                    If CalcPrivilegios(Oppp, 16) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 55
                    If CalcPrivilegios(Oppp, 17) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 112
                    If CalcPrivilegios(Oppp, 18) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 63
                    If CalcPrivilegios(Oppp, 19) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 92
                    If CalcPrivilegios(Oppp, 20) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 31
                    If CalcPrivilegios(Oppp, 21) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 99
                    If CalcPrivilegios(Oppp, 22) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 103
                    If CalcPrivilegios(Oppp, 23) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 111
                    If CalcPrivilegios(Oppp, 24) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 17
                    If CalcPrivilegios(Oppp, 25) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 1000
                    If CalcPrivilegios(Oppp, 26) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 24
                    If CalcPrivilegios(Oppp, 27) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 37
                    If CalcPrivilegios(Oppp, 28) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 108
                    If CalcPrivilegios(Oppp, 29) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 113
                    If CalcPrivilegios(Oppp, 30) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 114
                    If CalcPrivilegios(Oppp, 31) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 116
                    If CalcPrivilegios(Oppp, 32) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 117
                    If CalcPrivilegios(Oppp, 33) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 118
                    If CalcPrivilegios(Oppp, 34) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 23
                    If CalcPrivilegios(Oppp, 35) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 106
                    If CalcPrivilegios(Oppp, 36) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 12
                    If CalcPrivilegios(Oppp, 37) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 36
                    If CalcPrivilegios(Oppp, 38) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 11
                    If CalcPrivilegios(Oppp, 39) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 70
                    If CalcPrivilegios(Oppp, 40) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 13
                    If CalcPrivilegios(Oppp, 41) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 120
                    If CalcPrivilegios(Oppp, 42) = True Then
                        ValidarPrivilegios = True
                    End If
                Case Else
                    ValidarPrivilegios = False
            End Select
        Else
            ValidarPrivilegios = False
            Select Case ubica
                Case 22
                    If CalcPrivilegios(Oppp, 0) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 78
                    If CalcPrivilegios(Oppp, 1) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 24
                    If CalcPrivilegios(Oppp, 2) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 20
                    If CalcPrivilegios(Oppp, 3) = True Then
                        ValidarPrivilegios = True
                    End If
                ' Example: Quien_es "21" followed by "000001" with ubica 76 reads Oppp position 5,
                ' the "1", and grants. With ubica 20 it reads position 3, a "0", and denies.
                Case 76
                    If CalcPrivilegios(Oppp, 5) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 25
                    If CalcPrivilegios(Oppp, 6) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 21
                    If CalcPrivilegios(Oppp, 7) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 86
                    If CalcPrivilegios(Oppp, 8) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 87
                    If CalcPrivilegios(Oppp, 9) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 99
                    If CalcPrivilegios(Oppp, 10) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 1000
                    If CalcPrivilegios(Oppp, 11) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 111
                    If CalcPrivilegios(Oppp, 12) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 118
                    If CalcPrivilegios(Oppp, 13) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 23
                    If CalcPrivilegios(Oppp, 14) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 119
                    If CalcPrivilegios(Oppp, 15) = True Then
                        ValidarPrivilegios = True
                    End If
                Case 106
                    If CalcPrivilegios(Oppp, 16) = True Then
                        ValidarPrivilegios = True
                    End If
                ' Unmapped actions are denied for these roles.
                Case Else
                    ValidarPrivilegios = False
            End Select
        End If
    End Function
End Module
