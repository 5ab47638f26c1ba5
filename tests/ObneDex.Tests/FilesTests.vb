Imports NPOI.SS.UserModel

Public Class FilesTests

    ''' <summary>
    ''' The rows cover what a text round trip can lose: a Hebrew table name and text, an empty
    ''' string, a CRLF inside a cell, DBNull and a negative Short.
    ''' </summary>
    Private Shared Function SampleTable() As DataTable
        Dim Dt As New DataTable("זמנים")
        Dt.Columns.Add("ZmanName", GetType(String))
        Dt.Columns.Add("ZmanDisplay", GetType(Boolean))
        Dt.Columns.Add("RelHoursForDay", GetType(Short))
        Dt.Rows.Add("עלות השחר", True, 12S)
        Dt.Rows.Add("", False, 0S)
        Dt.Rows.Add("line 1" & vbCrLf & "line 2", True, -3S)
        Dt.Rows.Add(DBNull.Value, False, 7S)
        Return Dt
    End Function

    <Fact>
    Public Sub SavedTableOpensAgainInPlace()
        Dim Dt As DataTable = SampleTable()
        Dim FileName As String = IO.Path.GetTempFileName()
        Try
            ModFiles.SaveSimpleDataTable(FileName, Dt)
            Dim Back As New DataTable("old")
            Back.Columns.Add("Other", GetType(Integer))
            Back.Rows.Add(1)
            Dim Same As DataTable = Back
            ' OpenSimpleDataTable loads into the table it is given. Back starts with another name,
            ' column and row, and all of them are replaced by the saved ones.
            ModFiles.OpenSimpleDataTable(FileName, Back)

            ' The reference is unchanged, so a caller holding the old table sees the loaded data.
            Assert.Same(Same, Back)
            Assert.Equal(Dt.TableName, Back.TableName)
            ' Types are compared as well as names, so a Short must not come back as text or as an
            ' Integer.
            Assert.Equal(Dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName & ":" & c.DataType.Name),
                         Back.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName & ":" & c.DataType.Name))
            Assert.Equal(Dt.Rows.Count, Back.Rows.Count)
            For r As Integer = 0 To Dt.Rows.Count - 1
                Assert.Equal(Dt.Rows(r).ItemArray, Back.Rows(r).ItemArray)
            Next
        Finally
            IO.File.Delete(FileName)
        End Try
    End Sub

    <Fact>
    Public Sub AddColumnToTableFillsOnlyAMissingColumn()
        Dim Dt As DataTable = SampleTable()
        ' A missing column is added with the given default in every existing row. A column that is
        ' already there keeps its values, as row 0's True shows.
        ModFiles.AddColumnToTable(Dt, "Today_Is", GetType(Byte), CByte(6))
        ModFiles.AddColumnToTable(Dt, "ZmanDisplay", GetType(Boolean), False)
        Assert.Equal(GetType(Byte), Dt.Columns("Today_Is").DataType)
        Assert.All(Dt.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(CByte(6), r("Today_Is")))
        Assert.Equal(True, Dt.Rows(0)("ZmanDisplay"))
    End Sub

    <Fact>
    Public Sub ExportedXlsxHoldsTheCells()
        Dim Dt As DataTable = SampleTable()
        Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".xlsx")
        Try
            ' Row 0 of the sheet holds the column names and the data starts at row 1. Booleans and
            ' numbers keep their cell types.
            ModFiles.ExportDatatableToExcelNew(FileName, Dt)
            Using Fs As New IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.Read)
                ' The sheet takes the table's name.
                Dim Sheet As ISheet = New NPOI.XSSF.UserModel.XSSFWorkbook(Fs).GetSheet("זמנים")
                Assert.Equal("RelHoursForDay", Sheet.GetRow(0).GetCell(2).StringCellValue)
                Assert.Equal("עלות השחר", Sheet.GetRow(1).GetCell(0).StringCellValue)
                Assert.True(Sheet.GetRow(1).GetCell(1).BooleanCellValue)
                Assert.Equal(-3.0, Sheet.GetRow(3).GetCell(2).NumericCellValue)
                ' A DBNull value writes no cell, so GetCell returns null. LastRowNum 4 is the
                ' header plus four rows, counted from zero.
                Assert.Null(Sheet.GetRow(4).GetCell(0))
                Assert.Equal(4, Sheet.LastRowNum)
            End Using
        Finally
            IO.File.Delete(FileName)
        End Try
    End Sub

End Class
