''' <summary>
''' Lets the user pick one view option from radio buttons spread over several tab pages, and writes
''' the choice into FrmEditZmanimTable.txtViewOption as the page Tag and the button Tag joined by a
''' slash. On load it sets the captions for the interface language, then parses that same text box
''' to select the matching tab and check the matching button. Mouse clicks and keyboard selection
''' both end in rbnObjMouseUp. It stores the pair in ViewOptionClass and ViewOptionProperty, updates
''' the text box and label at once, and unchecks every other button, since radio buttons on
''' different pages do not clear each other. Because the text box is written as soon as a button is
''' chosen, both close buttons only close the form.
''' </summary>
Public Class FrmViewOption

    ''' <summary>
    ''' Tag of the tab page holding the chosen button, which is the part before the slash in the
    ''' stored text.
    ''' </summary>
    Private ViewOptionClass As String
    ''' <summary>
    ''' Tag of the chosen radio button, which is the part after the slash. Both fields start as
    ''' Nothing and are filled by FrmViewOption_Load from the stored text or by rbnObjMouseUp on a
    ''' selection.
    ''' </summary>
    Private ViewOptionProperty As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler RadioButton01.MouseUp, AddressOf rbnObjMouseUp
        ' Each listed button sends its MouseUp to rbnObjMouseUp, which records the choice. The
        ' list goes by name, so a button missing from it is recorded only through the
        ' CheckedChanged path below, and only when it has focus.
        AddHandler RadioButton02.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton03.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton04.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton05.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton06.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton07.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton08.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton09.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton10.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton11.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton12.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton13.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton14.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton15.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton16.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton17.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton18.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton19.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton20.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton21.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton22.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton23.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton24.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton25.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton26.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton27.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton28.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton29.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton30.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton31.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton32.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton33.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton34.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton35.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton36.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton37.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton38.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton39.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton40.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton41.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton42.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton43.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton44.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton45.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton46.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton47.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton48.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton49.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton50.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton51.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton52.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton53.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton54.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton55.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton56.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton57.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton58.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton59.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton60.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton61.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton62.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton63.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton64.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton65.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton66.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton67.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton68.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton69.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton70.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton71.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton72.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton73.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton74.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton75.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton76.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton77.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton78.MouseUp, AddressOf rbnObjMouseUp
        AddHandler RadioButton79.MouseUp, AddressOf rbnObjMouseUp
        ' Tags set here override any designer value and are what gets stored after the slash.
        ' Buttons 73 and 74 get the same strings as their English captions, and SetLanguage
        ' changes only Text, so the stored value does not depend on the interface language.
        RadioButton73.Tag = "12h Closest minute Plus Sign"
        RadioButton74.Tag = "24h Closest minute Plus Sign"
        RadioButton77.Tag = "Pirke Avot"
        ' Hooks CheckedChanged on each radio button that sits directly on a tab page; buttons
        ' nested inside another container on a page are not reached. The type test compares full
        ' type names, so it matches RadioButton exactly and skips derived types.
        For Each t As Windows.Forms.TabPage In tcViewOption.TabPages
            For Each o As Object In t.Controls
                If o.GetType.ToString = GetType(RadioButton).ToString Then
                    AddHandler DirectCast(o, RadioButton).CheckedChanged, AddressOf rbnObjCheckedChanged
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Runs when a button becomes checked from the keyboard or the mouse, and records it the
    ''' same way as a click.
    ''' </summary>
    Private Sub rbnObjCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is late bound, so any control passed here must expose Checked and Focused. The
        ' Focused test separates a user's selection from code that sets Checked, such as the loops
        ' in FrmViewOption_Load and rbnObjMouseUp. Unchecking also fires this handler, but the
        ' Checked test drops it.
        If sender.Checked AndAlso sender.Focused Then
            ' e is passed as Nothing; rbnObjMouseUp never reads it.
            rbnObjMouseUp(sender, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Records the selected button and keeps a single selection across all tab pages. It scans
    ''' every page and matches the sender by Name. For the match it writes the page Tag and button
    ''' Tag into the fields and into FrmEditZmanimTable.txtViewOption through the form's default
    ''' instance. For example, RadioButton77 yields its page Tag followed by "/Pirke Avot".
    ''' </summary>
    Private Sub rbnObjMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A mouse release on a button that is not checked changes nothing, so the previous
        ' selection stays in place.
        If Not sender.Checked Then Exit Sub
        For Each t As Windows.Forms.TabPage In tcViewOption.TabPages
            For Each o As Object In t.Controls
                If o.GetType.ToString = GetType(RadioButton).ToString Then
                    ' Matching is by Name, not by reference, so control names must be unique
                    ' across all pages.
                    If sender.name = o.name Then
                        ViewOptionClass = t.Tag
                        ViewOptionProperty = o.tag
                        ' The editor's text box is updated right away, before the dialog closes.
                        FrmEditZmanimTable.txtViewOption.Text = ViewOptionClass & "/" & ViewOptionProperty
                        lblSelectedViewOption.Text = FrmEditZmanimTable.txtViewOption.Text
                    Else
                        ' WinForms clears sibling radio buttons only within one container, so
                        ' buttons on the other tab pages are cleared here by hand. Each assignment
                        ' raises CheckedChanged with Checked false, which rbnObjCheckedChanged
                        ' ignores.
                        o.Checked = False
                    End If
                End If
            Next
        Next


    End Sub


    ''' <summary>
    ''' Sets captions from InterfaceLanguage: values 1 and 5 give Hebrew captions with right-to-left
    ''' buttons, and any other value gives English captions laid out left to right. Only Text and
    ''' RightToLeft change, while Tags and Names stay, so the stored selection and the matching in
    ''' rbnObjMouseUp do not depend on language. Buttons not named here keep their designer
    ''' captions.
    ''' </summary>
    Private Sub SetLanguage()

        If InterfaceLanguage = 1 Or InterfaceLanguage = 5 Then
            btnClose.Text = "סגור"
            btnOK.Text = "אשר"
            Me.Text = "בחר אפשרות תצוגה"
            tpCivil.Text = "לועזי"
            tpHebrew.Text = "עברית"
            tpLimudim.Text = "לימודים"
            tpAstronomy.Text = "אסטרונומיה"
            tpTime.Text = "זמן"
            tpTokachinsky.Text = "הרב טוקצינסקי"
            RadioButton01.Text = "24 שעות - דקה הקרובה"
            RadioButton02.Text = "24 שעות - דקה מוקדמת"
            RadioButton03.Text = "שנה"
            RadioButton04.Text = "חודש"
            RadioButton05.Text = "יום בחודש"
            RadioButton06.Text = "יום וחודש"
            RadioButton07.Text = "יום חודש ושנה"
            RadioButton08.Text = "יום בשבוע"
            RadioButton09.Text = "יום בשבוע"
            RadioButton10.Text = "יום חודש ושנה"
            RadioButton11.Text = "יום וחודש"
            RadioButton12.Text = "שנה"
            RadioButton13.Text = "חודש"
            RadioButton14.Text = "יום בחודש"
            RadioButton15.Text = "חודש ויום"
            RadioButton16.Text = "חודש יום ושנה"
            RadioButton17.Text = "יום יוליאני"
            RadioButton18.Text = "דף יומי ירושלמי"
            RadioButton19.Text = "דף יומי בבלי"
            RadioButton20.Text = "תיאור היום"
            RadioButton21.Text = "פרשת השבוע"
            RadioButton22.Text = "ספירת העומר"
            RadioButton23.Text = "ימים מתחילת השנה"
            RadioButton24.Text = "מספר השבוע"
            RadioButton25.Text = "24 שעות דקה הבאה"
            RadioButton26.Text = "12 שעות - דקה הקרובה"
            RadioButton27.Text = "12 שעות - דקה מוקדמת"
            RadioButton28.Text = "12 שעות - דקה הבאה"
            RadioButton29.Text = "24 שעות עם שניות"
            RadioButton30.Text = "12 שעות עם שניות"
            RadioButton31.Text = "תאריכון אישי"
            RadioButton32.Text = "הפטרה אשכנזים"
            RadioButton33.Text = "הפטרה ספרדים"
            RadioButton34.Text = "מספר ימים"
            RadioButton35.Text = "מולד"
            RadioButton36.Text = "תחנון"
            RadioButton37.Text = "שעה זמנית"
            RadioButton38.Text = "דף יומי שבועי"
            RadioButton47.Text = "משנה יומית"
            RadioButton48.Text = "משנה יומית שבועי"
            RadioButton49.Text = "קידוש לבנה 3 ימים"
            RadioButton50.Text = "קידוש לבנה 7 ימים"
            RadioButton51.Text = "ס״ז קידוש לבנה"
            RadioButton52.Text = "תיאור היום ופרשה"
            RadioButton53.Text = "קריאת התורה"
            RadioButton54.Text = "טקסט קבוע"
            RadioButton55.Text = "פרשה קודם הבר מצוה"
            RadioButton56.Text = "פרשה אחר הבר מצוה"
            RadioButton59.Text = "תחנון במנחה"
            RadioButton60.Text = "ברך עלינו"
            RadioButton61.Text = "משיב הרוח"
            RadioButton62.Text = "זריחת הירח"
            RadioButton63.Text = "שקיעת הירח"
            RadioButton64.Text = "צהירת הירח"
            RadioButton65.Text = "תקופה אמיתית"
            RadioButton68.Text = "זמני הלבנה"
            RadioButton69.Text = "חג או חול"
            RadioButton70.Text = "הפרשה הבאה אם חג"
            RadioButton71.Text = "חודש ושנה"
            RadioButton72.Text = "חודש ושנה"
            RadioButton73.Text = "12 שעות - דקה הקרובה+"
            RadioButton74.Text = "24 שעות - דקה הקרובה+"
            ' A doubled quote inside a VB string literal becomes one quote character in the
            ' caption.
            RadioButton75.Text = "רמב""ם ג' פרקים"
            RadioButton76.Text = "רמב""ם ספר המצוות"
            RadioButton77.Text = "פרקי אבות"
            RadioButton78.Text = "הלכה יומית"
            RadioButton79.Text = "פרק יומי ברמב""ם"
            For Each t As Windows.Forms.TabPage In tcViewOption.TabPages
                For Each o As Object In t.Controls
                    If o.GetType.ToString = GetType(RadioButton).ToString Then
                        ' RightToLeft is set through late binding on each radio button placed
                        ' directly on a page. The English branch sets it back to No, so the value
                        ' never carries over from an earlier call.
                        o.RightToLeft = RightToLeft.Yes
                    End If
                Next
            Next
        Else
            For Each t As Windows.Forms.TabPage In tcViewOption.TabPages
                For Each o As Object In t.Controls
                    If o.GetType.ToString = GetType(RadioButton).ToString Then
                        o.RightToLeft = RightToLeft.No
                    End If
                Next
            Next
            tpTime.Text = "Time"
            btnClose.Text = "Close"
            btnOK.Text = "OK"
            Me.Text = "Select View Option"
            tpCivil.Text = "Civil"
            tpHebrew.Text = "Hebrew"
            tpLimudim.Text = "Limudim"
            tpAstronomy.Text = "Astronomy"
            tpTokachinsky.Text = "Rav Tokachinsky"
            RadioButton01.Text = "24h Closest minute"
            RadioButton02.Text = "24h Previous mintue"
            RadioButton03.Text = "Year"
            RadioButton04.Text = "Month"
            RadioButton05.Text = "Day of month"
            ' A doubled ampersand shows one & in the caption; a single one would mark the next
            ' letter as an access key.
            RadioButton06.Text = "Day && Month"
            RadioButton07.Text = "Day && Month && Year"
            RadioButton08.Text = "Day of week"
            RadioButton09.Text = "Day of week"
            RadioButton10.Text = "Day && Month && Year"
            RadioButton11.Text = "Day && Month"
            RadioButton12.Text = "Year"
            RadioButton13.Text = "Month"
            RadioButton14.Text = "Day of month"

            RadioButton15.Text = "Month && Day"
            RadioButton16.Text = "Month && Day && Year"
            RadioButton17.Text = "Julian Day"
            RadioButton18.Text = "Daf Yerushalmi"
            RadioButton19.Text = "Daf Yomi Bably"
            RadioButton20.Text = "Description"
            RadioButton21.Text = "Parasha"
            RadioButton22.Text = "Sefirat Haomer"
            RadioButton23.Text = "Days from year start"
            RadioButton24.Text = "Weeks numbers"
            RadioButton25.Text = "24h Next minute"
            RadioButton26.Text = "12h Closest minute"
            RadioButton27.Text = "12h Previous mintue"
            RadioButton28.Text = "12h Next minute"
            RadioButton29.Text = "24h with seconds"
            RadioButton30.Text = "12h with seconds"
            RadioButton31.Text = "Personal"
            RadioButton32.Text = "Haftara Ashkenazim"
            RadioButton33.Text = "Haftara Sepharadim"
            RadioButton34.Text = "Days Num"
            RadioButton35.Text = "Molad"
            RadioButton36.Text = "Tachanun"
            RadioButton37.Text = "Relative Hour"
            RadioButton38.Text = "Weekly Daf Yomi"

            RadioButton47.Text = "Mishna Yomit"
            RadioButton48.Text = "Weekly Mishna Yomit"
            RadioButton49.Text = "Begin Kiddush 3"

            RadioButton50.Text = "Begin Kiddush 7"
            RadioButton51.Text = "End Kiddush"
            RadioButton52.Text = "Description && Parasha"
            RadioButton53.Text = "Kriat Hatora"
            RadioButton54.Text = "Fixed Text"
            RadioButton55.Text = "Bar Mitzva Before"
            RadioButton56.Text = "Bar Mitzva After"
            RadioButton59.Text = "Tachanun Mincha"
            RadioButton60.Text = "Barech Alenu"
            RadioButton61.Text = "Mashiv Haruach"
            RadioButton62.Text = "Moon Rising"
            RadioButton63.Text = "Moon Setting"
            RadioButton64.Text = "Moon Transit"
            RadioButton65.Text = "Real Tkufa"


            RadioButton68.Text = "Levana Zmanim"
            RadioButton69.Text = "ChagOrChol"
            RadioButton70.Text = "Next Parasha If Chag"
            RadioButton71.Text = "Heb Month && Year"
            RadioButton72.Text = "Heb Month && Year"
            RadioButton73.Text = "12h Closest minute Plus Sign"
            RadioButton74.Text = "24h Closest minute Plus Sign"
            RadioButton75.Text = "Rambam 3 pereq"
            RadioButton76.Text = "Rambam 613"
            RadioButton77.Text = "Pirke Avot"
            RadioButton78.Text = "Halacha Yomit"
            RadioButton79.Text = "Rambam daily pereq"
        End If
    End Sub

    ''' <summary>
    ''' Sets DialogResult before closing so that a caller using ShowDialog reads OK;
    ''' Cancel_Button_Click does the same with Cancel.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        DialogResult = DialogResult.Cancel
        Close()
    End Sub


    ''' <summary>
    ''' Calls SetLanguage first, then restores the current selection from the editor's text box. A
    ''' value such as "Hebrew/Year" gives ViewOptionClass "Hebrew", selects the page named
    ''' "TpHebrew" and sets ViewOptionProperty to "Year". Text after a second slash is ignored, and
    ''' text with no slash leaves both fields and the label as they were.
    ''' </summary>
    Private Sub FrmViewOption_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetLanguage()

        Dim aryViewOption() As String

        Dim ele As Exception
        Dim n As String

        n = FrmEditZmanimTable.txtViewOption.Text

        Try
            If n.Contains("/") Then
                aryViewOption = Split(n, "/")
                ViewOptionClass = aryViewOption(0)
                ' SelectTab by name throws when no page has that name. The catch then skips the
                ' next two lines, so ViewOptionProperty and the label keep their earlier values
                ' while ViewOptionClass already holds the new one.
                tcViewOption.SelectTab("Tp" & ViewOptionClass)
                ViewOptionProperty = aryViewOption(1)
                lblSelectedViewOption.Text = n
            End If
        Catch ex As Exception
            ' The failure is caught here, and loading continues with whatever the fields hold.
            ele = ex
        End Try

        For Each CurrentTabPage As Windows.Forms.TabPage In tcViewOption.TabPages
            ' Tab selection compares "Tp" plus the class with the page Name, while the check below
            ' compares the class with the page Tag. A page's Name must therefore be "Tp" followed
            ' by its Tag for both to agree.
            If "Tp" & ViewOptionClass = CurrentTabPage.Name Then
                tcViewOption.SelectedTab = CurrentTabPage
            End If
            For Each CurrentControl As Object In CurrentTabPage.Controls
                If CurrentControl.GetType.ToString = GetType(RadioButton).ToString Then
                    ' The match uses the tag and the page tag, so tags that appear on both the
                    ' Hebrew and Civil pages, such as "Year" or "Month", match on one page only.
                    If ViewOptionProperty = CurrentControl.tag AndAlso ViewOptionClass = CurrentTabPage.Tag Then
                        ' Setting Checked raises CheckedChanged, but rbnObjCheckedChanged acts
                        ' only on a focused button, so restoring the selection here normally does
                        ' not rewrite the text box.
                        CurrentControl.Checked = True
                    Else
                        ' Every other button is cleared explicitly, since buttons on different
                        ' pages sit in different containers and would not clear one another.
                        CurrentControl.Checked = False

                    End If
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Closes without reverting anything, because the text box was already written when the button
    ''' was chosen.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Works like btnClose_Click: no DialogResult is set, and the selection is already in
    ''' FrmEditZmanimTable.txtViewOption.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
