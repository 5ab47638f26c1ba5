Imports NPOI.SS.UserModel

Public Module ModFiles

    ' A simple table file starts with this mark and the table name.
    Private Const TableNameMark As String = "<Table Name:>"

    Public Function FileExist(ByVal FileName As String) As Boolean
        Return IO.File.Exists(FileName)
    End Function

    Public Function FileNameOnly(ByVal Path As String) As String
        Return IO.Path.GetFileName(Path)
    End Function

    ' The extension without its dot, e.g. "xlsx".
    Public Function Ext(ByVal FileName As String) As String
        Return IO.Path.GetExtension(FileName).TrimStart("."c)
    End Function

    ' Copies the file into Dir, over an older copy. A file already in Dir is left as it is.
    Public Sub CopyFileToSelectDir(ByVal FileName As String, ByVal Dir As String)
        Dim Dest As String = IO.Path.Combine(Dir, IO.Path.GetFileName(FileName))
        If SamePath(FileName, Dest) Then Exit Sub
        IO.File.Copy(FileName, Dest, True)
    End Sub

    ' Callers write folders with backslashes, so both separators count the same here.
    Private Function SamePath(ByVal P1 As String, ByVal P2 As String) As Boolean
        Dim S As Char = IO.Path.DirectorySeparatorChar
        Return String.Equals(IO.Path.GetFullPath(P1.Replace("\"c, S)), IO.Path.GetFullPath(P2.Replace("\"c, S)), StringComparison.OrdinalIgnoreCase)
    End Function

    ' Lets the user pick a file of the given extension. A file outside InitialDirectory is copied
    ' into it only when the answer to CopyQuestion is Yes. Returns the bare file name, or "".
    Public Function SelectFileName(ByVal FileName As String, ByVal Extension As String, ByVal InitialDirectory As String, ByVal Dlg As Windows.Forms.OpenFileDialog, ByVal CopyQuestion As String) As String
        With Dlg
            ' Callers write the folder with backslashes; the dialog and the check below need this
            ' system's separator.
            .InitialDirectory = InitialDirectory.Replace("\"c, IO.Path.DirectorySeparatorChar)
            .FileName = FileName
            ' Mono's dialog minds the case of a name, so the shipped World.plc needs its own pattern.
            .Filter = Extension & " Files (*." & Extension & ")|*." & Extension & ";*." & Extension.ToLower
            If .ShowDialog <> Windows.Forms.DialogResult.OK Then Return ""
            If Not .FileName.Contains(.InitialDirectory) Then
                If MsgBox(CopyQuestion, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.MsgBoxRtlReading) <> MsgBoxResult.Yes Then Return ""
            End If
            CopyFileToSelectDir(.FileName, .InitialDirectory)
            Return IO.Path.GetFileName(.FileName)
        End With
    End Function

    Public Sub SaveUnicodeTextFile(ByVal FileName As String, ByVal Text As String)
        IO.File.WriteAllText(FileName, Text, System.Text.Encoding.Unicode)
    End Sub

    ' Swaps the contents of two rows of the same table.
    Public Sub SwapDataTableRows(ByVal R1 As DataRow, ByVal R0 As DataRow, ByVal ColumnsCount As Integer)
        Dim Tmp As Object
        For i As Integer = 0 To ColumnsCount - 1
            Tmp = R1(i)
            R1(i) = R0(i)
            R0(i) = Tmp
        Next
    End Sub

    ' Adds a missing column and puts DefaultValue in every row. An existing column is left alone.
    Public Sub AddColumnToTable(ByRef Dt As DataTable, ByVal ColumnName As String, ByVal ColType As Type, ByVal DefaultValue As Object)
        If Dt.Columns.Contains(ColumnName) Then Exit Sub
        Dt.Columns.Add(ColumnName, ColType)
        For Each R As DataRow In Dt.Rows
            R(ColumnName) = DefaultValue
        Next
    End Sub

    ' Reads the simple table text: the name line, the column names, the type names without
    ' "System.", then the rows; TAB between fields and CRLF between lines.
    Public Function ConvertTextToDataTable(ByVal AllText As String) As DataTable
        Dim Dt As New DataTable
        Dim Lines() As String = Split(AllText, vbCrLf)
        Dt.TableName = Lines(0).Replace(TableNameMark, "")

        Dim Names() As String = Split(Lines(1), vbTab)
        Dim Types() As String = Split(Lines(2), vbTab)
        Dim ColType As Type
        For c As Integer = 0 To UBound(Names)
            ' A name equal to the one just before it gets "A" appended.
            If c > 0 AndAlso Names(c) = Names(c - 1) Then Names(c) &= "A"
            ColType = Nothing
            If c <= UBound(Types) Then ColType = Type.GetType("System." & Types(c))
            If ColType Is Nothing Then ColType = GetType(String)
            Dt.Columns.Add(Names(c), ColType)
        Next

        Dim Items() As String
        For L As Integer = 3 To UBound(Lines)
            Items = Split(Lines(L), vbTab)
            ' The first line with fewer fields than columns ends the data.
            If UBound(Items) < UBound(Names) Then Exit For
            Dim Row As DataRow = Dt.NewRow
            For c As Integer = 0 To UBound(Names)
                If Items(c) = "" Then
                    ' An empty field stays DBNull, except Boolean (False) and Int16 (0).
                    If Dt.Columns(c).DataType Is GetType(Boolean) Then Row(c) = False
                    If Dt.Columns(c).DataType Is GetType(Short) Then Row(c) = 0
                ElseIf Items(c) = "^^" Then
                    Row(c) = ""
                Else
                    Row(c) = Items(c).Replace("$$", vbCrLf)
                End If
            Next
            Dt.Rows.Add(Row)
        Next
        Return Dt
    End Function

    ' Writes what ConvertTextToDataTable reads. An empty string becomes "^^", a line break "$$",
    ' and DBNull an empty field. No line break follows the last line.
    Public Function ConvertDataTableToSimpleString(ByVal Dt As DataTable) As String
        Dim Sb As New Text.StringBuilder
        Sb.Append(TableNameMark).Append(Dt.TableName)
        Dim Names(Dt.Columns.Count - 1) As String
        Dim Types(Dt.Columns.Count - 1) As String
        For c As Integer = 0 To Dt.Columns.Count - 1
            Names(c) = Dt.Columns(c).ColumnName
            Types(c) = Dt.Columns(c).DataType.Name
        Next
        Sb.Append(vbCrLf).Append(Join(Names, vbTab))
        Sb.Append(vbCrLf).Append(Join(Types, vbTab))

        Dim Cells(Dt.Columns.Count - 1) As String
        For Each R As DataRow In Dt.Rows
            If R.RowState = DataRowState.Deleted Then Continue For
            For c As Integer = 0 To Dt.Columns.Count - 1
                If IsDBNull(R(c)) Then
                    Cells(c) = ""
                ElseIf R(c).ToString = "" Then
                    Cells(c) = "^^"
                Else
                    Cells(c) = R(c).ToString.Replace(vbCrLf, "$$")
                End If
            Next
            Sb.Append(vbCrLf).Append(Join(Cells, vbTab))
        Next
        Return Sb.ToString
    End Function

    ' Reads a simple table file into a new table. The encoding is taken from the byte order mark.
    Public Function ImportSimpleDataTable(ByVal FileName As String) As DataTable
        Return ConvertTextToDataTable(IO.File.ReadAllText(FileName))
    End Function

    ' Fills Dt in place, since callers keep views bound to it. Its columns are kept when they
    ' already match the file's; otherwise they are replaced.
    Public Sub OpenSimpleDataTable(ByVal FileName As String, ByRef Dt As DataTable)
        Dim Src As DataTable = ImportSimpleDataTable(FileName)
        If Dt Is Nothing Then
            Dt = Src
            Exit Sub
        End If
        Dt.Clear()
        Dt.TableName = Src.TableName
        Dim Same As Boolean = Dt.Columns.Count = Src.Columns.Count
        For c As Integer = 0 To Src.Columns.Count - 1
            If Not Same Then Exit For
            Same = Dt.Columns(c).ColumnName = Src.Columns(c).ColumnName AndAlso Dt.Columns(c).DataType Is Src.Columns(c).DataType
        Next
        If Not Same Then
            Dt.Columns.Clear()
            For Each C As DataColumn In Src.Columns
                Dt.Columns.Add(C.ColumnName, C.DataType)
            Next
        End If
        For Each R As DataRow In Src.Rows
            Dt.Rows.Add(R.ItemArray)
        Next
    End Sub

    Public Sub SaveSimpleDataTable(ByVal FileName As String, ByVal Dt As DataTable)
        SaveUnicodeTextFile(FileName, ConvertDataTableToSimpleString(Dt))
    End Sub

    ' Writes the table to an Excel file, .xls or .xlsx by the extension, on a sheet named after
    ' the table (characters a sheet name cannot hold become spaces): the column names in the first
    ' row, then one row per table row.
    Public Sub ExportDatatableToExcelNew(ByVal FileName As String, ByVal Dt As DataTable)
        Dim Book As IWorkbook
        If Ext(FileName).ToLower = "xls" Then
            Book = New NPOI.HSSF.UserModel.HSSFWorkbook
        Else
            Book = New NPOI.XSSF.UserModel.XSSFWorkbook
        End If
        Dim Sheet As ISheet = Book.CreateSheet(NPOI.SS.Util.WorkbookUtil.CreateSafeSheetName(Dt.TableName))
        Dim Head As IRow = Sheet.CreateRow(0)
        For c As Integer = 0 To Dt.Columns.Count - 1
            Head.CreateCell(c).SetCellValue(Dt.Columns(c).ColumnName)
        Next
        Dim V As Object
        For r As Integer = 0 To Dt.Rows.Count - 1
            Dim Line As IRow = Sheet.CreateRow(r + 1)
            For c As Integer = 0 To Dt.Columns.Count - 1
                V = Dt.Rows(r)(c)
                If IsDBNull(V) Then Continue For
                Select Case Type.GetTypeCode(V.GetType)
                    Case TypeCode.Boolean
                        Line.CreateCell(c).SetCellValue(CBool(V))
                    Case TypeCode.SByte To TypeCode.Decimal
                        Line.CreateCell(c).SetCellValue(CDbl(V))
                    Case Else
                        Line.CreateCell(c).SetCellValue(V.ToString)
                End Select
            Next
        Next
        Using Fs As New IO.FileStream(FileName, IO.FileMode.Create)
            Book.Write(Fs)
        End Using
    End Sub

End Module
