' Reads a zmanim table from the ZmanimTables folder under MainPath into a new DataTable. Also runs
' an open-file dialog that lets the user pick a zmanim file, copies it into the target directory,
' and returns only its name.
Imports Zmanim_Info_2013.ModCalculateZmanim
Imports Zmanim_Info_2013.ModFiles
Imports Zmanim_Info_2013.basicFunctions

Module modZmanim

    Friend Function GetDtZmanim(ByVal FileName As String) As DataTable

        Dim dtZmanim As New DataTable
        ' The path is plain string concatenation, so MainPath must end with a directory separator;
        ' ZmanimTable_Save_Or_Open fills the table in Input mode.
        ZmanimTable_Save_Or_Open(MainPath & "ZmanimTables\" & FileName, OpenMode.Input, dtZmanim, True)
        Return dtZmanim

    End Function

    Friend Function SelectZmanimFilenameShort(FileName As String, Filter As String, InitialDirectory As String) As String

        Dim OpenDlg As New OpenFileDialog

        With OpenDlg
            .InitialDirectory = MainPath & InitialDirectory
            .FileName = FileName.Replace(.InitialDirectory, "")

            ' Filter "unizman" yields "unizman Files (*.unizman)|*.unizman;*.Unizman", because
            ' ProperCase capitalizes the first letter.
            .Filter = Filter & " Files (*." & Filter & ")|*." & Filter
            ' The shipped methods end in .UniZman and .Unizman, and Mono's dialog minds the case.
            .Filter &= ";*." & StrConv(Filter, VbStrConv.ProperCase)

            .InitialDirectory = InitialDirectory
            .FileName = FileName

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not .FileName.Contains(.InitialDirectory) Then
                    ' Both No and Cancel return an empty string, so nothing is copied.
                    If MsgBox("הקובץ הנבחר הוא מספריה אחרת. העתק לספריית הזמנים?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.MsgBoxRtlReading) <> MsgBoxResult.Yes Then
                        Return ""
                    End If
                End If
                CopyFileToSelectDir(.FileName, .InitialDirectory)
                Dim file As New System.IO.FileInfo(.FileName)
                ' Returns the bare file name without its directory; an empty string from either
                ' branch means no file was chosen.
                Return (file.Name)
            Else
                Return ""
            End If
        End With

    End Function

End Module
