' A dialog that edits the shared SelBaseTime record: its type, number, sunset/sunrise altitude and
' whether location height is considered. The constructor builds 26 radio buttons, one per type,
' each tagged with the English type name. Load copies SelBaseTime into the controls and checks the
' matching button, then clears NoEvents so later edits are written back. Each edit handler writes
' its value into SelBaseTime and refreshes the description box. Choosing a type sets
' SelBaseTime.Type before TxtType, so TxtType_TextChanged sees the new type when it enables the
' inputs that type uses.
Imports Zmanim_Info_2013

Public Class FrmEditBaseZman


    ''' <summary>
    ''' Starts True so that filling the controls during Load does not write back into SelBaseTime.
    ''' Only the number, altitude and checkbox handlers test it. The type and radio handlers run
    ''' regardless.
    ''' </summary>
    Dim NoEvents As Boolean = True

    ''' <summary>
    ''' Upper bound 25 gives 26 buttons, indexes 0 to 25, matching Heb and the constructor's Select
    ''' Case.
    ''' </summary>
    Dim rbnObj(25) As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Scratch value used only in the constructor to carry each type name into Heb, Text and Tag.
    ''' </summary>
    Dim Eng As String = ""
    Dim Heb(25) As String


    ''' <summary>
    ''' Edit base time Load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmEditBaseTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With SelBaseTime


            ' Setting this text fires TxtType_TextChanged at once, which reads SelBaseTime.Type
            ' and enables or disables the inputs for it.
            Me.TxtType.Text = .Type
            Me.txtNum.Text = .Num
            Me.TxtSetRiseAlt.Text = .SetOrRiseAltitude

            Me.chkConsiderLocationAlt.Checked = .ConsiderLocationAlt


            ' Checking a button fires rbnObjCheckedChanged, which writes the same type back and
            ' sets TxtType again.
            SignSelectType()

            SetLanguage()

            Dim i As Short
            ' Sets each button from an exact Tag-to-Type comparison. If Type matches no tag, every
            ' button ends unchecked.
            For i = 0 To rbnObj.Length - 1

                rbnObj(i).Checked = (rbnObj(i).Tag = .Type)
            Next

            NoEvents = False
            ' Computed even while lblDegrees is hidden, so the label is already correct if a
            ' "Minutes as Degrees" type is chosen later.
            Set_LblDegrees_Text()

        End With

    End Sub

    Private Sub SetLanguage()
        ' Languages 1 and 5 get Hebrew right-to-left text. Every other value gets English.
        If InterfaceLanguage = 1 Or InterfaceLanguage = 5 Then
            Me.lblConsider.Text = "התחשב בגובה המקום"
            Me.lblNumber.Text = "המספר"
            Me.lblSelectType.Text = "בחר סוג זמן"
            Me.lblSetrise.Text = "רום השמש בשקיעה ובזריחה"
            Me.lblType.Text = "סוג הזמן"
            Me.btnOk.Text = "אשר"
            Me.btnEditAltitude.Text = "ערוך"
        Else
            Me.lblConsider.Text = "Consider Location Height"
            Me.lblNumber.Text = "The Number"
            Me.lblSelectType.Text = "Select Zman Type"
            Me.lblSetrise.Text = "Sun Altitude at Sunset/rise"
            Me.lblType.Text = "Zman Type"
            Me.btnOk.Text = "Ok"
            Me.btnEditAltitude.Text = "Edit"

        End If

        ' Hard-coded 0 to 25 must stay in step with the bounds of rbnObj and Heb.
        For i As Short = 0 To 25
            With rbnObj(i)
                If InterfaceLanguage = 1 Or InterfaceLanguage = 5 Then
                    .Text = Heb(i)
                    .RightToLeft = Windows.Forms.RightToLeft.Yes
                Else
                    ' Tag holds the English type name, so English text can be restored from it.
                    .Text = .Tag
                    .RightToLeft = Windows.Forms.RightToLeft.No
                End If
            End With
        Next

    End Sub


    Private Sub txtNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNum.TextChanged

        If NoEvents = True Then Return

        With SelBaseTime

            ' Val reads the leading number and ignores the rest. For example, "12.5x" gives 12.5
            ' and "abc" or "" gives 0, so typing never raises an error.
            .Num = Val(Me.txtNum.Text)
            Set_AvZman_String()
            Set_LblDegrees_Text()

        End With


    End Sub

    Private Sub TxtSetRiseAlt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSetRiseAlt.TextChanged

        If NoEvents = True Then Return

        With SelBaseTime
            ' Stored before both refreshes, because Set_AvZman_String reads SelBaseTime while
            ' Set_LblDegrees_Text reads the text boxes directly.
            .SetOrRiseAltitude = Val(Me.TxtSetRiseAlt.Text)
            Set_LblDegrees_Text()
            Set_AvZman_String()
        End With


    End Sub

    Private Sub chkConsiderLocationAlt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConsiderLocationAlt.CheckedChanged

        If NoEvents = True Then Return

        With SelBaseTime
            .ConsiderLocationAlt = Me.chkConsiderLocationAlt.Checked
            Set_AvZman_String()
        End With

    End Sub
    ''' <summary>
    ''' Sets the form's fields by the selected base time type
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TxtType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtType.TextChanged


        With SelBaseTime


            ' Selects on SelBaseTime.Type, not on TxtType.Text, so Type must be assigned before
            ' this text changes.
            Select Case .Type

                ' Types that take no parameter: every input is disabled.
                Case "Midday", "Real Sunrise", "Real Sunset", "Last Midnight",
                "Next Midnight", "Nightfall 8.5", "Mean Midday", "Tokatzinski Alot",
                "Tokatzinski KS", "Tokatzinski Mincha", "Tokatzinski Shabat End", "Tokatzinski Sunrise", "Tokatzinski Sunset"

                    Me.txtNum.Enabled = False
                    Me.TxtSetRiseAlt.Enabled = False
                    Me.chkConsiderLocationAlt.Enabled = False
                    Me.btnEditAltitude.Enabled = False


                ' Sunrise and sunset types use the altitude and location height but no number.
                Case "Yesterday Sunset", "Sunrise", "Sunset"
                    Me.txtNum.Enabled = False
                    Me.TxtSetRiseAlt.Enabled = True
                    Me.chkConsiderLocationAlt.Enabled = True
                    Me.btnEditAltitude.Enabled = True

                ' These use a number (degrees or minutes) but no altitude.
                Case "Dawn", "Nightfall", "Fixed Minutes After Midnight"

                    Me.txtNum.Enabled = True
                    Me.TxtSetRiseAlt.Enabled = False
                    Me.chkConsiderLocationAlt.Enabled = True
                    Me.btnEditAltitude.Enabled = False

                ' All remaining types, including "System Time" and the minute-based variants,
                ' enable every input.
                Case Else

                    Me.txtNum.Enabled = True
                    Me.TxtSetRiseAlt.Enabled = True
                    Me.chkConsiderLocationAlt.Enabled = True
                    Me.btnEditAltitude.Enabled = True

            End Select


            ' Case labels must match the Tag strings exactly, character for character, including
            ' the spelling at index 3, or the type falls to Case Else.
            Select Case .Type

                Case "Dawn"
                    Me.lblUnits.Text = "Degrees"
                Case "Dawn as Relative Mintues"
                    Me.lblUnits.Text = "relative Minutes"
                Case "Dawn as Fixed Minutes"
                    Me.lblUnits.Text = "Fixed Minutes"
                Case "Dawn Minutes as Degrees"
                    Me.lblUnits.Text = "Minutes"

                Case "Midday"
                    Me.lblUnits.Text = ""
                Case "Mean Midday"
                    Me.lblUnits.Text = ""
                Case "Next Midnight"
                    Me.lblUnits.Text = ""
                Case "Last Midnight"
                    Me.lblUnits.Text = ""

                Case "Fixed Minutes After Midnight"
                    Me.lblUnits.Text = "Minutes"
                Case "Real Sunrise"
                    Me.lblUnits.Text = ""
                Case "Real Sunset"
                    Me.lblUnits.Text = ""
                Case "Sunset"
                    Me.lblUnits.Text = ""
                Case "Yesterday Sunset"
                    Me.lblUnits.Text = ""
                Case "Sunrise"
                    Me.lblUnits.Text = ""
                Case "Nightfall 8.5"
                    Me.lblUnits.Text = ""


                Case "Nightfall as Relative Minutes"
                    Me.lblUnits.Text = "relative Minutes"
                Case "Nightfall"
                    Me.lblUnits.Text = "Degrees"
                Case "Nightfall as Fixed Minutes"
                    Me.lblUnits.Text = "Fixed Minutes"
                Case "Nightfall Minutes as Degrees"
                    Me.lblUnits.Text = "Minutes"

                Case Else
                    Me.lblUnits.Text = ""


            End Select

            Set_AvZman_String()

            ' The degree conversion label shows only for the two "Minutes as Degrees" types.
            Me.lblDegrees.Visible = ((.Type = "Dawn Minutes as Degrees") Or (.Type = "Nightfall Minutes as Degrees"))

            If Me.lblDegrees.Visible = True Then Set_LblDegrees_Text()

        End With


    End Sub

    Private Sub Set_LblDegrees_Text()
        ' Blank boxes read as 0 through Val. The format keeps at most three decimals, so 16.12345
        ' shows as "16.123°".
        Me.lblDegrees.Text = Format(MinuteToDeg(Val(txtNum.Text), Val(TxtSetRiseAlt.Text), 32), "##.###") & "°"
    End Sub


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' The loop variable is untyped and shadows the RadioButton class name. The exact type
        ' check skips any other control in the panel.
        For Each RadioButton In pnlTypesList.Controls
            If RadioButton.GetType Is GetType(RadioButton) Then
                Dim rbnGt As RadioButton = RadioButton
                ' If no button is checked, Type keeps its previous value.
                If rbnGt.Checked Then SelBaseTime.Type = RadioButton.Tag
            End If
        Next

        Me.Close()

    End Sub

    Private Sub Set_AvZman_String()
        ' Only languages 1 and 0 update the box. Any other value, including 5, leaves its text as
        ' it was.
        Select Case InterfaceLanguage
            Case 1

                Me.txtAvZmanString.RightToLeft = Windows.Forms.RightToLeft.Yes
                Me.txtAvZmanString.Text = Convert_BaseTime_To_Hebrew_String(SelBaseTime)

            Case 0

                Me.txtAvZmanString.RightToLeft = Windows.Forms.RightToLeft.No
                Me.txtAvZmanString.Text = Convert_BaseTime_To_String(SelBaseTime)

        End Select
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        For i As Short = 0 To rbnObj.Length - 1

            Select Case i
                Case 0 : Eng = "Yesterday Sunset"
                Case 1 : Eng = "Last Midnight"
                Case 2 : Eng = "Dawn"
                Case 3 : Eng = "Dawn as Relative Mintues"

                Case 4 : Eng = "Dawn as Fixed Minutes"
                Case 5 : Eng = "Dawn Minutes as Degrees"
                Case 6 : Eng = "Sunrise"
                Case 7 : Eng = "Real Sunrise"
                Case 8 : Eng = "Midday"
                Case 9 : Eng = "Mean Midday"
                Case 10 : Eng = "Sunset"
                Case 11 : Eng = "Real Sunset"

                Case 12 : Eng = "Nightfall"
                Case 13 : Eng = "Nightfall 8.5"


                Case 14 : Eng = "Nightfall as Relative Minutes"
                Case 15 : Eng = "Nightfall as Fixed Minutes"
                Case 16 : Eng = "Nightfall Minutes as Degrees"

                Case 17 : Eng = "Next Midnight"


                Case 18 : Eng = "Fixed Minutes After Midnight"


                Case 19 : Eng = "System Time"


                Case 20 : Eng = "Tokatzinski Alot"
                Case 21 : Eng = "Tokatzinski Sunrise"
                Case 22 : Eng = "Tokatzinski KS"
                Case 23 : Eng = "Tokatzinski Mincha"
                Case 24 : Eng = "Tokatzinski Sunset"
                Case 25 : Eng = "Tokatzinski Shabat End"
            End Select


            ' The Hebrew label is worked out once here and later applied by SetLanguage.
            Heb(i) = Convert_Eng_Type_To_Heb_Type(Eng)


            rbnObj(i) = New RadioButton
            With rbnObj(i)

                .Font = Me.TxtType.Font
                .Text = Eng
                ' The Tag, not the Text, is what gets stored into SelBaseTime.Type and compared
                ' against the type names.
                .Tag = Eng
                .Height = 18
                .Left = 5
                .Width = 180
                ' Buttons stack 18 pixels apart below a 5-pixel margin. For example, index 10 sits
                ' at 5 + 10 × 18 = 185.
                .Top = 5 + (i * .Height)

            End With

            ' All buttons share one handler, which finds the checked button by scanning the panel
            ' rather than by using sender.
            AddHandler rbnObj(i).CheckedChanged, AddressOf Me.rbnObjCheckedChanged
            pnlTypesList.Controls.Add(rbnObj(i))
        Next

    End Sub


    ''' <summary>
    ''' Sign the form selected time to the SelBaseTime
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbnObjCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' One change of selection fires this twice, once for the button losing its check and once
        ' for the one gaining it. Both calls find the same checked button.
        For Each RadioButton In pnlTypesList.Controls
            If RadioButton.GetType Is GetType(RadioButton) Then
                Dim rbnGt As RadioButton = RadioButton
                If rbnGt.Checked Then
                    ' Type is assigned before TxtType.Text because the text change handler reads
                    ' Type.
                    SelBaseTime.Type = RadioButton.Tag
                    Me.TxtType.Text = RadioButton.tag
                End If
            End If
        Next

        Set_AvZman_String()

    End Sub

    ''' <summary>
    ''' Marks the selected time of the SelBaseTime at the form
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SignSelectType()
        Dim str As String = SelBaseTime.Type
        ' Any button whose tag differs is explicitly unchecked, so exactly one or none stays
        ' checked.
        For Each RadioButton In pnlTypesList.Controls
            If RadioButton.GetType Is GetType(RadioButton) Then
                RadioButton.checked = (RadioButton.Tag = str)
            End If
        Next
    End Sub

    Private Sub btnEditAltitude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAltitude.Click
        ' Opened modally through its default instance, so this form waits until it closes.
        FrmRefraction.ShowDialog()
    End Sub

End Class
