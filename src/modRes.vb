Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modRes
    Public Activation As New frmEvaluation
    Public AlreadyStarted As Boolean
    Public Sub AddRes()
        Dim UsesL As String
        UsesL = GetSetting("ImaginationImageMapEditor", "Settings", "Remaining", "")
        If UsesL = "" Then
            Dim SL As String
            SL = Hex(30)
            SaveSetting("ImaginationImageMapEditor", "Settings", "Remaining", SL)
        End If
        UsesL = GetSetting("ImaginationImageMapEditor", "Settings", "Remaining", "")
        If UsesL = "" Then
            If GetSetting("ImaginationImageMapEditor", "Settings", "Remaining", "") = "" Then
                SaveSetting("ImaginationImageMapEditor", "Settings", "Remaining", Hex(20))
            End If
            UsesL = GetSetting("ImaginationImageMapEditor", "Settings", "Remaining", "")
        End If
        If InStr(1, UsesL, vbNullChar) >= 1 Then
            UsesL = Mid(UsesL, 1, Len(UsesL) - 1)
        End If
        Dim TL As Short
        Dim FinV As Integer
        Dim ThixV As String
        For TL = 1 To 30
            ThixV = Hex(TL)
            If ThixV = UsesL Then
                FinV = TL
                Exit For
            End If
        Next TL
        If UsesL = "-1" Then Exit Sub
        Dim Save As String
        Save = CStr(FinV + 1)
        SaveSetting("ImaginationImageMapEditor", "Settings", "Remaining", Hex(CInt(Save)))
    End Sub
    Public Sub EditRest()
        'This sub works the other way. It SUBTRACTS a use from the count.
        Dim UsesL As String
        UsesL = GetSetting("ImaginationImageMapEditor", "Settings", "Remaining", "")
        If UsesL = "" Then
            Dim SL As String
            SL = Hex(20)
            SaveSetting("ImaginationImageMapEditor", "Settings", "Remaining", SL)
        End If
        UsesL = GetSetting("ImaginationImageMapEditor", "Settings", "Remaining", "")
        If InStr(1, UsesL, vbNullChar) >= 1 Then
            UsesL = Mid(UsesL, 1, Len(UsesL) - 1)
        End If
        If UsesL = "-1" Then
            With Activation.lblUsesRemaining
                .BackColor = Color.Yellow
                .Text = "Your evaluation period has expired."
            End With
            Activation.cmdContinue.Visible = False
            Activation.cmdClose.Visible = True
            Activation.tmrExpired.Enabled = True
            Exit Sub
        End If
        Dim TL As Short
        Dim FinV As Integer
        Dim ThixV As String
        For TL = 1 To 20
            ThixV = Hex(TL)
            If ThixV = UsesL Then
                FinV = TL
                Exit For
            End If
        Next TL
        If FinV = 0 Then
            SaveSetting("ImaginationImageMapEditor", "Settings", "Remaining", "-1")
        Else
            SaveSetting("ImaginationImageMapEditor", "Settings", "Remaining", Hex(CInt(FinV - 1)))
        End If
        If FinV = 1 Then
            Activation.lblUsesRemaining.Text = "You only have 1 use of this product remaining."
        ElseIf FinV = 0 Then
            Activation.lblUsesRemaining.Text = "After this use your evaluation period expires."
        Else
            Activation.lblUsesRemaining.Text = "You have " & FinV & " uses remaining."
        End If
        If FinV < 3 Then
            Activation.lblUsesRemaining.BackColor = Color.Yellow
        End If
    End Sub
    Public Function RegUser() As Boolean
        'returns if a user is registered
        Dim Usr As String
        Dim UsrCode As String
        Dim RegName As String
        Dim Sec As String
        Sec = "RegInfo"
        UsrCode = "Usr"
        RegName = "Rno"
        Usr = GetSetting("ImaginationImageMapEditor", Sec, UsrCode, "")
        Dim RNo As String
        RNo = GetSetting("ImaginationImageMapEditor", Sec, RegName, "")
        If CheckRegCode(Usr, RNo) = True Then
            RegUser = True
            Exit Function
        End If
        RNo = GetSetting("Imagination1", Sec, UsrCode, "")
        Usr = GetSetting("Imagination1", Sec, RegName, "")
        If CheckRegCode(RNo, Usr) = True Then
            SaveSetting("ImaginationImageMapEditor", Sec, UsrCode, GetSetting("Imagination1", Sec, UsrCode, ""))
            SaveSetting("ImaginationImageMapEditor", Sec, RegName, GetSetting("Imagination1", Sec, RegName, ""))
            RegUser = True
            Exit Function
        End If
        RegUser = False
    End Function
    Public Sub Rec(ByRef UN, ByRef RC)
        'records user name and registration number
        Dim Sec As String
        Dim UsrCode As String
        Dim RegName As String
        Sec = "RegInfo"
        UsrCode = "Usr"
        RegName = "Rno"

        SaveSetting("ImaginationImageMapEditor", Sec, UsrCode, CStr(UN))
        SaveSetting("ImaginationImageMapEditor", Sec, RegName, CStr(RC))
    End Sub
    Public Function ReturnUser() As String
        Dim RN As String
        Dim UsrCode As String
        Dim RegName As String
        Dim Sec As String
        Sec = "RegInfo"
        UsrCode = "Usr"
        RegName = "Rno"
        RN = GetSetting("ImaginationImageMapEditor", Sec, UsrCode, "")
        ReturnUser = RN
    End Function
    Public Function ReturnRegCode() As String
        Dim RN As String
        Dim UsrCode As String
        Dim RegName As String
        Dim Sec As String
        Sec = "RegInfo"
        UsrCode = "Usr"
        RegName = "Rno"
        RN = GetSetting("ImaginationImageMapEditor", Sec, RegName, "")
        ReturnRegCode = RN
    End Function
    Public Function CheckRegCode(ByRef UN As String, ByRef RN As String) As Boolean
        On Error Resume Next
        'CheckRegCode is designed to have a plan that is as fool proof as possible
        'but is also not the typical `Name, pw` setup...
        'This should force those interested in editing the reg code to look at the
        'encoding function itself, and makethem try to figure out that anything
        'calculated from the user name is VERY, VERY hard to guess...
        'The reg key is four groups of four digits
        'When the UserName is less than 30 characters the unused characters are automatically
        'filled with a combination of lowercase letters
        Dim LenZ As Short
        LenZ = Len(UN)
        Dim SecRefV As Integer
        Dim TempOne As Integer
        Dim TempTwo As Integer
        Dim TheChar As Short
        SecRefV = Asc(Mid(UN, CInt(LenZ / 2), 1)) + Asc(Mid(UN, LenZ, 1))
        'add together ascii values of the middle char and last char
        'whatever passes as good password, is encoded...
        Dim SecRefC As String
        Dim FirRefC As String
        Dim RegRef As String
        'UN's first letter multiplied by 38:
        TempTwo = Asc(Mid(UN, 1, 1)) * 38
        If LenZ > 30 Then
            LenZ = 30
        Else
            UN = UN & Mid("oinhbgvcxdswerewqasdcfgtredfgh", 1, 30 - Len(UN))
        End If
        'add each character divided by it's place:
        'letter A = 65
        'A added to A / 1 (place)
        'B added to B / 2 (place)
        For TheChar = 1 To LenZ
            TempOne = TempOne + (Asc(Mid(UN, TheChar, 1)) / TheChar)
        Next TheChar
        RegRef = CStr(SecRefV)
        SecRefC = CStr(TempTwo)
        FirRefC = CStr(TempOne)
        RegRef = Mid(RegRef & "3927", 1, 4)
        SecRefC = Mid(SecRefC & "7965", 1, 4)
        FirRefC = Mid(FirRefC & "6865", 1, 4)
        Dim CoEncode As String
        CoEncode = CStr(Int(Asc(Mid("picColourSel", 6, 1)) + Int(Asc(Mid(UN, 4, 1))) + Int(4581)))
        CoEncode = CoEncode & FirRefC & RegRef & SecRefC
        CoEncode = Mid(CoEncode, 1, 4) & "-" & Mid(CoEncode, 5, 4) & "-" & Mid(CoEncode, 9, 4) & "-" & Mid(CoEncode, 13, 4)
        If RN = CoEncode Then
            CheckRegCode = True
            Exit Function
        End If
        CheckRegCode = False
    End Function
End Module
