Imports VB = Microsoft.VisualBasic
Imports System.Data
Module ModLocalization
    Private Records() As String
    Private FormNoMatch As String = "Form Name - No Match"
    Private ObjectNoMatch As String = "Object Name - No Match"

    ''' <summary>
    ''' Column 0 holds an object path with "/" between names. The text comes from column Language +
    ''' 1, falling back to column Language when that is empty. Paths with more than three segments
    ''' are ignored. Controls(name) yields Nothing for an unknown name, and the exception that
    ''' follows is swallowed, so the row is skipped.
    ''' </summary>
    Public Sub ChangeObjectsText(ByRef MyForm As Form, ByVal Language As Byte, ByVal DT As DataTable)
        Dim RecordsSplit() As String
        Dim Record As DataRow
        Dim ObjectName As String
        Dim ObjectText As String
        For Each Record In DT.Rows
            ObjectName = ""
            Try
                ' A DBNull cell throws on conversion, and ObjectName then stays empty.
                ObjectName = Record.Item(0)
            Catch o_O As Exception
            End Try
            RecordsSplit = Split(ObjectName, "/")
            ObjectText = Record.Item(Language + 1).ToString
            If ObjectText = "" Then ObjectText = Record.Item(Language + 0).ToString
            If ObjectText <> "" Then
                Select Case UBound(RecordsSplit)
                    ' One segment names the form itself when it matches the form's Name, and a
                    ' top-level control otherwise.
                    Case 0
                        Try
                            If ObjectName = MyForm.Name Then
                                MyForm.Text() = ObjectText
                            Else
                                MyForm.Controls(ObjectName).Text = ObjectText
                            End If
                        Catch o_O As Exception
                        End Try
                    ' Two segments name an item of MenuStrip1, a child of a container whose name
                    ' starts with "grp" or "pnl", or an item of a "tst" ToolStrip. A segment
                    ' shorter than three characters makes Substring throw, which skips the rest of
                    ' the row.
                    Case 1
                        If RecordsSplit(0) = "MenuStrip1" Then
                            Try
                                Dim MyMenuStrip As MenuStrip = MyForm.Controls("MenuStrip1")
                                MyMenuStrip.Items(RecordsSplit(1)).Text = ObjectText
                            Catch o_O As Exception
                            End Try
                        End If
                        Try
                            If RecordsSplit(0).Substring(0, 3) = "grp" Or RecordsSplit(0).Substring(0, 3) = "pnl" Then
                                MyForm.Controls(RecordsSplit(0)).Controls(RecordsSplit(1)).Text = ObjectText
                            End If
                            If RecordsSplit(0).Substring(0, 3) = "tst" Then
                                Dim MyToolStrip As ToolStrip = MyForm.Controls(RecordsSplit(0))
                                MyToolStrip.Items(RecordsSplit(1)).Text = ObjectText
                            End If
                        Catch o_O As Exception
                        End Try
                    ' Three segments name a drop-down under a MenuStrip1 item, or a control or
                    ' ToolStrip item inside a child of a "pnl" container.
                    Case 2
                        If RecordsSplit(0) = "MenuStrip1" Then
                            Try
                                Dim MyMenuStrip As MenuStrip = MyForm.Controls("MenuStrip1")
                                Dim MyToolStripMenuItem As ToolStripMenuItem = MyMenuStrip.Items(RecordsSplit(1))
                                MyToolStripMenuItem.DropDownItems(RecordsSplit(2)).Text = ObjectText
                            Catch o_O As Exception
                            End Try
                        End If
                        ' Three-segment paths need a first segment of at least three characters,
                        ' because this Substring call is outside any Try and would throw to the
                        ' caller.
                        If RecordsSplit(0).Substring(0, 3) = "pnl" Then
                            Try
                                If RecordsSplit(1).Substring(0, 3) = "grp" Or RecordsSplit(1).Substring(0, 3) = "pnl" Then
                                    MyForm.Controls(RecordsSplit(0)).Controls(RecordsSplit(1)).Controls(RecordsSplit(2)).Text = ObjectText
                                End If
                                If RecordsSplit(1).Substring(0, 3) = "tst" Then
                                    Dim MyToolStrip As ToolStrip = MyForm.Controls(RecordsSplit(0)).Controls(RecordsSplit(1))
                                    Dim MyToolStripName As String = MyToolStrip.Name
                                    MyToolStrip.Items(RecordsSplit(2)).Text = ObjectText
                                End If
                            Catch o_O As Exception
                            End Try
                        End If
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes one "name TAB text" line per object to a file named after the form under the
    ''' FixedTexts folder, replacing any earlier file. The lines hold bare names, not "/" paths.
    ''' File number 5 is fixed, so it must not already be open.
    ''' </summary>
    Public Sub WriteObjectsText(ByVal MyForm As Form)
        FileSystem.FileOpen(5, MainPath & "FixedTexts/" & MyForm.Name, OpenMode.Output)
        Print(5, MyForm.Name & Chr(9) & MyForm.Text & vbNewLine)
        For Each c In MyForm.Controls
            Print(5, c.Name + Chr(9) + c.Text + vbNewLine)
            ' The menu is listed one drop-down level deep. Items without DropDownItems, such as
            ' separators, throw under late binding, and the Try moves on to the next item.
            If c.name = "MenuStrip1" Then
                Dim MyMenuStrip As MenuStrip = c
                For Each t As Object In MyMenuStrip.Items
                    Print(5, t.Name & Chr(9) & t.Text & vbNewLine)
                    Try
                        For Each ti In t.DropDownItems
                            Print(5, ti.Name + Chr(9) + ti.Text + vbNewLine)
                        Next
                    Catch o_O As Exception
                    End Try
                Next
            Else
                ' Other controls are walked three levels of children deep. Each level has its own
                ' Try, so a failure ends only that level's loop.
                Try
                    For Each c1 In c.Controls
                        Print(5, c1.Name + Chr(9) + c1.Text + vbNewLine)
                        Try
                            For Each c2 In c1.Controls
                                Print(5, c2.Name + Chr(9) + c2.Text + vbNewLine)
                                Try
                                    For Each c3 In c2.Controls
                                        Print(5, c3.Name + Chr(9) + c3.Text + vbNewLine)
                                    Next
                                Catch o_O As Exception
                                End Try
                            Next
                        Catch o_O As Exception
                        End Try
                    Next
                Catch o_O As Exception
                End Try
            End If
        Next
        FileSystem.FileClose(5)
    End Sub


    ''' <summary>
    ''' Uses the first row whose trimmed column 0 equals ObjectName and takes column Language + 1,
    ''' or the "Hebrew" column when that is empty. If both are empty, or no row matches, the result
    ''' is ObjectText, or "" when ObjectText is blank.
    ''' </summary>
    Public Function CN(ByVal FormName As String, ByVal ObjectName As String, ByVal Language As Byte, ByVal DT As DataTable, Optional ByVal ObjectText As String = "") As String

        Dim Text As String
        If Trim(ObjectText) <> "" Then
            Text = ObjectText
        Else
            Text = ""
        End If

        Dim Text2 As String
        For Each RECORD As DataRow In DT.Rows
            Text2 = ""
            Try
                Text2 = RECORD.Item(0)
            Catch o_O As Exception
            End Try

            If Trim(Text2) = Trim(ObjectName) Then
                Dim Temp As String = Nothing
                Try
                    ' A DBNull cell throws in the string conversion and leaves Temp as Nothing,
                    ' which leads to the "Hebrew" fallback.
                    Temp = Trim(RECORD.Item(Language + 1))
                Catch o_O As Exception
                End Try

                If (Temp = Nothing) Or (Temp = "") Then
                    Try
                        Temp = Trim(RECORD.Item("Hebrew"))
                    Catch o_O As Exception
                    End Try
                    If (Temp = Nothing) Or (Temp = "") Then
                        Return Text
                    End If
                End If

                ' Undoes CSV-style quoting: doubled quotes collapse, and one leading and one
                ' trailing quote are stripped, so "Save ""As""" becomes Save "As". Then & becomes
                ' "and", so Load & Save reads Load and Save, and ^ becomes the Hebrew gershayim
                ' mark.
                Temp = VB.Replace(Temp, """""", """")
                If Mid(Temp, 1, 1) = """" Then
                    ' Mid with length 1000 keeps at most 1000 characters after the opening quote.
                    Temp = Mid(Temp, 2, 1000)
                End If
                If Right(Temp, 1) = """" Then
                    Temp = Left(Temp, Len(Temp) - 1)
                End If
                Temp = VB.Replace(Temp, "&", "and")
                Temp = VB.Replace(Temp, "^", "״")
                Temp = Trim(Temp)
                Return Temp
            End If

        Next
        Return Text
    End Function

End Module
