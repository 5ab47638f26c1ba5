''' <summary>
''' Keeps licence details in the current user's registry and decides whether the stored manager code
''' grants the Premium level. The three Friend Licenese_ fields are shared state that the read and
''' save routines move between the registry and memory. To check, the code joins user name and email
''' and turns them into a repeatable client code by reseeding the VB random generator. It shifts
''' that code through a fixed offset table to get the expected manager code and compares the result
''' with the stored one.
''' </summary>
Module modLicence
    Private Const Str_User_Name As String = "a12"
    Private Const Str_Email As String = "a13"
    'ManagerCode
    Private Const Str_ManagerCode_Zmanim As String = "a14"
    Private Const Str_ManagerCode_Zmanim_New As String = "a141"
    Private Const Str_ManagerCode_Alarms As String = "a15"
    Private Const Str_ManagerCode_Aps As String = "a16"

    Friend Const RegistryDic As String = "ObneDex"
    ''' <summary>
    ''' Shared licence state, filled by the registry read or by the check and written back by the
    ''' save routine.
    ''' </summary>
    Friend Licenese_User_Name As String = ""
    Friend Licenese_Email As String = ""
    Friend Licenese_ManagerCode As String = ""

    Dim sc1 As New cSerialCode
    Public ccc As String = "עברת את מספר הניסיונות" & vbCrLf & "פתח את החלון מחדש ונסה שנית"

    ''' <summary>
    ''' Takes the first of serial slots 0 to 2 whose result has at least five characters, or else
    ''' the fixed "No Serial Disk available" text. Any exception, including a Nothing result whose
    ''' Length throws, is shown in a message box and returned as text.
    ''' </summary>
    Public Function Get_Serial_Number_Of_Disk_Num_0() As String
        Dim S As String = ""
        Dim SerialNumber As String
        Dim RetVal As Short
        Try
            For RetVal = 0 To 2
                S = sc1.GetSerialCode(RetVal)
                If S.Length >= 5 Then
                    SerialNumber = S
                    ' Exit Try skips the fallback assignment below, so the accepted serial is the
                    ' one returned.
                    Exit Try
                End If
            Next RetVal
            SerialNumber = "No Serial Disk available"
        Catch ex As Exception
            S = "Error - Get_Serial_Number_Of_Disk_Num_0 " & vbNewLine & ex.Message
            MsgBox(S)
            SerialNumber = S
        End Try
        Return SerialNumber
    End Function

    ''' <summary>
    ''' Adds the table offset at each index to the character code, so "A" (65) at index 0 becomes 75
    ''' "K". The table has 23 entries, as many as the default text, so longer input throws an index
    ''' exception out of this function.
    ''' </summary>
    Friend Function String_To_Code(ByVal Serial_Number As String) As String
        Dim Zz As Short = 0
        Dim i_Int16 As Short
        Dim Z As String = ""
        If Serial_Number.Length = 0 Then
            Serial_Number = "2424q245#4a!sd356345ads"
        End If
        'you will see that the values themselves are not inversely related.
        Dim Serial_Code_Number_Array_Int16() As Int16 = {10, 21, 1, -4, 56, 15, 7, _
                                                         -9, 6, 48, 0, -2, 1, 4, _
                                                         46, -5, 7, -49, 6, 8, 82, _
                                                         -12, 25} 'i chose theses random numbers
        For i_Int16 = 0 To Serial_Number.Length - 1
            Zz = Asc(Serial_Number.Chars(i_Int16))
            Try
            Catch ex As Exception
                ex = ex
            End Try

            Z += ChrW(Zz + Serial_Code_Number_Array_Int16(i_Int16))
        Next i_Int16
        Return Z
    End Function

    ''' <summary>
    ''' Builds four space-separated groups of five Codes characters, 23 characters in lower case.
    ''' The seed is the sum of each character code raised to the power -4. Rnd(-1) followed by
    ''' Randomize with that seed restarts the generator at a fixed point, so equal input always
    ''' gives equal output.
    ''' </summary>
    Friend Function Create_Client_Code_20_Letters(ByVal Str As String) As String
        Dim y, j As Short
        Dim StrToChar As Int16
        Dim Codes As String = "ABCDEFGHIKLMNOPQRSTUVXYZ123456789"
        Dim Codes_Ubound As Int16 = Codes.Length - 1
        Dim Result As String = ""
        Dim dbl_Dummy1 As Double
        Dim Rand_Single As Single = 0
        For j = 0 To Str.Length - 1
            Rand_Single += Math.Pow(Asc(Str.Chars(j)), -4) 'asc to make lit caracters (Small caracters for the I)
        Next j
        dbl_Dummy1 = Rnd(-1)
        Randomize(Rand_Single)

        For y = 1 To 4
            For j = 1 To 5
                ' Rnd is below 1 and the Int16 conversion rounds, so the index stays within 0 to
                ' 32, which covers the 33 characters of Codes.
                StrToChar = (Codes_Ubound * Rnd())
                Result += Codes.Chars(StrToChar)
            Next j
            If y < 4 Then Result += " "
        Next y
        Return Result.ToLower
    End Function

    ''' <summary>
    ''' Spaces are copied so the groups keep their layout. Each other character shifts by the table
    ''' entry at j Mod 26 and is reduced Mod 32 into Codes, so "a" (97) at position 0 gives (97 +
    ''' 10) Mod 32 = 11, which is "M", returned as "m".
    ''' </summary>
    Friend Function Translate_Client_Code_to_Manager_Code(ByVal Client_Code As String) As String
        Dim y, j As Int16
        Dim StrToChar As Int16
        Dim Codes As String = "ABCDEFGHIKLMNOPQRSTUVXYZ123456789"
        Dim Codes_Ubound As Int16 = Codes.Length - 1
        Dim Result As String = ""

        'you will see that the values themselves are not inversely related.
        Dim Serial_Code_Number_Array_Int16() As Int16 = {10, 21, 1, 4, 56, 15, 7, _
                                                         9, 6, 48, 0, 2, 1, 4, _
                                                         46, 5, 7, 49, 6, 8, 82, _
                                                         12, 25, 28, 34, 24, 4}

        For j = 0 To Client_Code.Length - 1
            If Client_Code.Chars(j) = " " Then
                Result += " "
            Else
                StrToChar = Asc(Client_Code.Chars(j))
                y = j Mod (Serial_Code_Number_Array_Int16.Length - 1)
                StrToChar = (StrToChar + Serial_Code_Number_Array_Int16(y)) Mod (Codes.Length - 1)
                Result += Codes.Chars(StrToChar)
            End If
        Next
        Return Result.ToLower
    End Function


    ''' <summary>
    ''' "AB" gives 65 + 66 × 0.001 = 65.066. Single keeps about seven significant digits, so
    ''' characters past roughly the third barely count.
    ''' </summary>
    Friend Function Convert_String_To_Single(ByVal Str As String) As Single
        Dim j As Int16
        Dim Result As Single = 0
        If Str.ToString.Trim = "" Then Str = "asdfxcvxbrteyrtu"
        Str = Str.Trim
        For j = 0 To Str.Length - 1
            Result += Asc(Str.Chars(j)) * 10 ^ (-j * 3)
        Next j
        Return Result
    End Function

    ''' <summary>
    ''' Returns "Advance" for stage 2 and a "... Not Found" text when a value is missing. Otherwise
    ''' it returns "Premium" or "Free", depending on whether the stored manager code equals the
    ''' derived one. License_Stage is compared as a number, so it must hold numeric text.
    ''' </summary>
    Public Function Check_UserName_Email_ManagerCode_In_Registry(ByVal License_Stage As String) As String
        Dim DefaultValue As String
        Dim Str_Email_Registry, Str_ManagerCode_Registry, Str_UserName_Registry As String
        Dim Managers_Code_Same As Boolean
        Dim Client_Manager_Code As String
        Dim Manager_Code As String
        If License_Stage = 2 Then '2 means advance
            Return "Advance"
        Else
            With My.Computer.Registry
                ' Only mode 0 reads the user name here; other modes use the earlier
                ' Licenese_User_Name value in the code below.
                Select Case ObneDex.frmMain.conMode
                    Case 0 'Mode.Zmanim
                        'UserName
                        DefaultValue = "Str_User_Name Not Found"
                        Str_UserName_Registry = .GetValue(("HKEY_CURRENT_USER\ObneDex"), Str_User_Name, DefaultValue)
                        If Str_UserName_Registry = DefaultValue Then
                            Return DefaultValue
                        Else
                            Licenese_User_Name = Str_UserName_Registry
                        End If

                End Select

                'Email
                DefaultValue = "Str_Email Not Found"
                Str_Email_Registry = .GetValue(("HKEY_CURRENT_USER\ObneDex"), Str_Email, DefaultValue)
                ' The field is set before the missing check, so on failure it holds the not-found
                ' text.
                Licenese_Email = Str_Email_Registry
                If Str_Email_Registry = DefaultValue Then Return DefaultValue

                'ManagerCode
                DefaultValue = "Str_ManagerCode Not Found"
                Str_ManagerCode_Registry = .GetValue(("HKEY_CURRENT_USER\ObneDex"), Str_ManagerCode_Zmanim_New, DefaultValue)
                If Str_ManagerCode_Registry = DefaultValue Then Return DefaultValue
                Managers_Code_Same = True

                Client_Manager_Code = Create_Client_Code_20_Letters(Licenese_User_Name & Licenese_Email)
                Manager_Code = Translate_Client_Code_to_Manager_Code(Client_Manager_Code)
                Managers_Code_Same = (Manager_Code = Str_ManagerCode_Registry)
                If Managers_Code_Same = True Then
                    Return "Premium"
                Else
                    Return "Free"
                End If
            End With
        End If
    End Function


    ''' <summary>
    ''' Missing values become empty text. Only mode 0 reads the manager code, so other modes leave
    ''' Licenese_ManagerCode unchanged.
    ''' </summary>
    Friend Sub Read_UserName_Email_ManagerCode_From_Registry(ByVal Mode As Byte)
        Dim DefaultValue As String
        With My.Computer.Registry
            DefaultValue = ""
            Licenese_User_Name = .GetValue(("HKEY_CURRENT_USER\ObneDex"), Str_User_Name, DefaultValue)

            DefaultValue = ""
            Licenese_Email = .GetValue(("HKEY_CURRENT_USER\ObneDex"), Str_Email, DefaultValue)

            DefaultValue = ""
            Select Case Mode
                Case 0
                    Licenese_ManagerCode = .GetValue(("HKEY_CURRENT_USER\ObneDex"), Str_ManagerCode_Zmanim_New, DefaultValue)
            End Select
        End With
    End Sub

    Friend Sub SaveClientDataOnRegistry_A_Settings(ByVal Mode As Byte)
        With My.Computer.Registry
            .SetValue(("HKEY_CURRENT_USER\ObneDex"), Str_User_Name, Licenese_User_Name)
            .SetValue(("HKEY_CURRENT_USER\ObneDex"), Str_Email, Licenese_Email)
            Select Case Mode
                Case 0
                    .SetValue(("HKEY_CURRENT_USER\ObneDex"), Str_ManagerCode_Zmanim_New, Licenese_ManagerCode)
            End Select
        End With
    End Sub

    Public Function GetWindowsUserName() As String
        GetWindowsUserName = System.Windows.Forms.SystemInformation.UserName
    End Function
End Module
