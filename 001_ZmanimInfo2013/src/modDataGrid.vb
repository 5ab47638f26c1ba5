Public Module modDataGrid

    ' Every column as wide as its contents. The view option is taken for the callers' sake; all
    ' views size the same way.
    Public Sub Set_Columns_Width(ByVal dg As Windows.Forms.DataGridView, ByVal ViewOption As Byte)
        dg.AutoResizeColumns(Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    ' Shows the columns in the order of the data source.
    Public Sub SetDisplayIndex(ByVal dg As Windows.Forms.DataGridView)
        For Each Col As Windows.Forms.DataGridViewColumn In dg.Columns
            Col.DisplayIndex = Col.Index
        Next
    End Sub

    Public Sub PreventSorting(ByVal dg As Windows.Forms.DataGridView)
        For Each Col As Windows.Forms.DataGridViewColumn In dg.Columns
            Col.SortMode = Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ' Per column, so the grid's DefaultCellStyleChanged is not raised.
    Public Sub Centering(ByVal dg As Windows.Forms.DataGridView)
        dg.ColumnHeadersDefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        For Each Col As Windows.Forms.DataGridViewColumn In dg.Columns
            Col.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Next
    End Sub

    Public Sub DataGridFontSizePlus(ByVal dg As Windows.Forms.DataGridView, ByVal ViewOption As Byte)
        ChangeFontSize(dg, ViewOption, 1)
    End Sub

    Public Sub DataGridFontSizeMinus(ByVal dg As Windows.Forms.DataGridView, ByVal ViewOption As Byte)
        ChangeFontSize(dg, ViewOption, -1)
    End Sub

    ' Cells and headers get the new size; a font never goes below 1 point.
    Private Sub ChangeFontSize(ByVal dg As Windows.Forms.DataGridView, ByVal ViewOption As Byte, ByVal Points As Single)
        Dim F As Drawing.Font = If(dg.DefaultCellStyle.Font, dg.Font)
        If F.Size + Points < 1 Then Exit Sub
        Dim H As Drawing.Font = If(dg.ColumnHeadersDefaultCellStyle.Font, dg.Font)
        dg.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font(H.FontFamily, H.Size + Points, H.Style)
        dg.DefaultCellStyle.Font = New Drawing.Font(F.FontFamily, F.Size + Points, F.Style)
        ' Rows and headers as high as the new font. Mono does not resize them by itself, and draws
        ' no text in a row lower than its lines, so each gets a few pixels more than Mono's measure.
        dg.AutoResizeColumnHeadersHeight()
        dg.ColumnHeadersHeight += 4
        dg.AutoResizeRows()
        For Each R As Windows.Forms.DataGridViewRow In dg.Rows
            R.Height += 4
        Next
        If dg.ColumnCount > 2 Then Set_Columns_Width(dg, ViewOption)
    End Sub

End Module
