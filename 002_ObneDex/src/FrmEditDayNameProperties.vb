' Lets the user switch seven display flags on a checkbox form, passing them in and out as a single
' string. The conDayNameProperties setter parses the incoming string into myDayNamePro. Load then
' sets the captions and copies each flag into its checkbox. Each CheckedChanged handler writes a
' user's change straight back into myDayNamePro, and the getter turns the current flags back into
' a string. Callers therefore set the property before the form loads and read it after it closes.
Imports Zmanim_Info_2013

Public Class FrmEditDayNameProperties
    Private NoEvents As Boolean = True
    ''' <summary>
    ''' Single source of truth for the flags: the property setter fills it, the checkbox handlers
    ''' update it and the getter reads it.
    ''' </summary>
    Private myDayNamePro As CSS.DayNamePro

    Public Property conDayNameProperties() As String

        Get
            ' Rebuilt on every read from the current flags, so reading after the dialog closes
            ' returns the user's edits.
            Return DayNameProToString(myDayNamePro)
        End Get
        Set(ByVal value As String)
            ' The input is expected in the name|value layout that DayNameProToString produces.
            myDayNamePro = ModHebDate.StringToDayNamePro(value)
        End Set
    End Property
    Private Sub SetInterfaceLanguage()
        ' An InterfaceLanguage of 1 or 5 gets Hebrew captions, and every other value gets English.
        If InterfaceLanguage = 1 Or InterfaceLanguage = 5 Then
            Me.ChkEruvTavshilin.Text = "עירוב תבשילין"
            Me.chkHilulot.Text = "הילולות"
            Me.chkNesieem.Text = "פ. נשיאים"
            Me.chkShabatMevarchin.Text = "שבת מברכין"
            Me.chkYmeRoshChodesh.Text = "ימי ראש חודש"
            Me.ChkZioni.Text = "חגים ציוניים"
            ' The doubled quote is how VB writes a quotation mark inside a string literal.
            Me.chkShovavim.Text = "שובבי""ם"

            Me.Text = "סמן את הנושאים"
        Else
            Me.ChkEruvTavshilin.Text = "Eruv Tavshilin"
            Me.chkHilulot.Text = "Hilulot"
            Me.chkNesieem.Text = "P. Nesieem"
            Me.chkShabatMevarchin.Text = "Shabat Mevarchin"
            Me.chkYmeRoshChodesh.Text = "Yme Rosh Chodesh"
            Me.ChkZioni.Text = "Zioni Holidays"
            Me.chkShovavim.Text = "Shovavim"

            Me.Text = "Select Types"
        End If
    End Sub
    Public Function DayNameProToString(ByVal DayNamePro As CSS.DayNamePro) As String
        ' Holds 14 slots (indices 0 to 13): seven flag names, each followed by its value.
        Dim WordArray(13) As String
        WordArray(0) = "EruvTavshilin"
        WordArray(1) = DayNamePro.EruvTavshilin.ToString
        WordArray(2) = "Hilulot"
        WordArray(3) = DayNamePro.Hilulot.ToString
        WordArray(4) = "Nesieem"
        WordArray(5) = DayNamePro.Nesieem.ToString
        WordArray(6) = "ShabatMevarchin"
        WordArray(7) = DayNamePro.ShabatMevarchin.ToString
        WordArray(8) = "YmeRoshChodesh"
        WordArray(9) = DayNamePro.YmeRoshChodesh.ToString

        WordArray(10) = "Zioni"
        WordArray(11) = DayNamePro.Zioni.ToString
        WordArray(12) = "Shovavim"
        WordArray(13) = DayNamePro.Shovavim.ToString
        Dim stringSeparator As String = "|"

        DayNameProToString = ""

        ' Joins all 14 slots with "|" and puts no separator after the last, giving for example
        ' "EruvTavshilin|True|Hilulot|False|...|Shovavim|True".
        For ElementCounter As Short = 0 To WordArray.Length - 1
            DayNameProToString = DayNameProToString & WordArray(ElementCounter)
            If ElementCounter < WordArray.Length - 1 Then
                DayNameProToString = DayNameProToString & stringSeparator
            End If
        Next ElementCounter

    End Function

    Private Sub FrmShabbatTimes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NoEvents = True
        SetInterfaceLanguage()
        ' These assignments raise CheckedChanged, and the handlers' Focused test is what keeps
        ' them from writing back during load.
        ChkZioni.Checked = myDayNamePro.Zioni
        ChkEruvTavshilin.Checked = myDayNamePro.EruvTavshilin
        chkHilulot.Checked = myDayNamePro.Hilulot
        chkNesieem.Checked = myDayNamePro.Nesieem
        chkYmeRoshChodesh.Checked = myDayNamePro.YmeRoshChodesh
        chkShabatMevarchin.Checked = myDayNamePro.ShabatMevarchin
        chkShovavim.Checked = myDayNamePro.Shovavim
        NoEvents = False
    End Sub

    Private Sub ChkZioni_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkZioni.CheckedChanged
        ' Only a focused box, normally one the user is clicking, updates the flag, so changes made
        ' in code are ignored. sender is used late-bound here.
        If sender.Focused Then myDayNamePro.Zioni = sender.checked
    End Sub

    Private Sub ChkEruvTavshilin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkEruvTavshilin.CheckedChanged
        If sender.Focused Then myDayNamePro.EruvTavshilin = sender.checked
    End Sub

    Private Sub chkHilulot_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHilulot.CheckedChanged
        If sender.Focused Then myDayNamePro.Hilulot = sender.checked
    End Sub

    Private Sub chkNesieem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNesieem.CheckedChanged
        If sender.Focused Then myDayNamePro.Nesieem = sender.checked
    End Sub

    Private Sub chkShabatMevarchin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShabatMevarchin.CheckedChanged
        If sender.Focused Then myDayNamePro.ShabatMevarchin = sender.checked
    End Sub

    Private Sub chkYmeRoshChodesh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkYmeRoshChodesh.CheckedChanged
        If sender.Focused Then myDayNamePro.YmeRoshChodesh = sender.checked
    End Sub

    Private Sub chkShovavim_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShovavim.CheckedChanged
        If sender.Focused Then myDayNamePro.Shovavim = sender.checked
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The handlers have already stored every change, so OK only needs to close the form.
        Me.Close()
    End Sub

End Class
