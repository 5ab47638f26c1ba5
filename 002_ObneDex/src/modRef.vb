Imports Zmanim_Info_2013.ModCivilDate

Module modRef 'Those Functions are used only when there is a data file, or as addition to XML. if the Data file will be replaced eventually - so should these functions...

    ''' <summary>
    ''' Do not change the structure of this file!! code is wrtten assuming Column 0 is Date and Column 1 is the refraction. The code of this project 
    ''' works with dt instead of writing to XID File directly. This is for easy acess to data.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DtRefTableFileName As String = "GeneralData\DtRefTable.txt"
    Public PointsValues(5) As Single
    Public dtRef As New DataTable

    ''' <summary>
    ''' This is linear interpolation by day count. date0 and dateN must differ, or the divisor is
    ''' zero. For example, with days 0 and 10, Value0 1, ValueN 2 and Seldate on day 4: (1*6 +
    ''' 2*4)/10 = 1.4.
    ''' </summary>
    Public Function Average(date0 As Date, dateN As Date, Value0 As Single, ValueN As Single, Seldate As Date) As Single
        Dim jd0 As Integer = DateToJD(date0, 0)
        Dim jdN As Integer = DateToJD(dateN, 0)
        Dim jdSel As Integer = DateToJD(Seldate, 0)

        Dim FullDistance As Integer
        Dim distanceFrom0 As Integer
        Dim distanceFromN As Integer
        Dim fullDistanceFrom0 As Integer

        FullDistance = jdN - jd0 + 1
        distanceFrom0 = jdSel - jd0
        distanceFromN = jdN - jdSel
        fullDistanceFrom0 = FullDistance - 1 - distanceFrom0

        Return ((Value0 * fullDistanceFrom0 + ValueN * (FullDistance - 1 - fullDistanceFrom0)) / (FullDistance - 1))

    End Function

    Friend Sub Create_New_Ref_Table()

        With dtRef

            ' Columns are cleared too, so calling this again does not add duplicate columns.
            .Rows.Clear()
            .Columns.Clear()

            .Columns.Add("תאריך") 'Name of Column 0
            .Columns.Add("רפרקציה") 'Name of Column 1

            ' A non-leap base year gives exactly 365 dd/MM keys, with none for 29 February.
            Dim d0 As New Date(2001, 1, 1)
            Dim dn As Date
            Dim newrow As DataRow
            Dim i As Short

            For i = 0 To 364
                dn = d0.AddDays(i)
                newrow = dtRef.NewRow
                newrow(0) = Format(dn, "dd/MM")
                ' The columns are added without a type, so they hold strings and the default
                ' refraction is stored as text.
                newrow(1) = "0.833"

                .Rows.Add(newrow)
            Next i

        End With
    End Sub

End Module
