''' <summary>
''' Lets the user pick which rows of frmMain.DtZmanim are displayed, through a checked list box
''' bound to that table. Each time the control becomes visible, every row's ZmanDisplay flag is
''' copied into the matching check. OK copies the checks back, calls frmMain.RefreshZmanim and
''' raises OK_Press. Checks and rows are matched only by index, so the table's row order must stay
''' fixed while the control is shown.
''' </summary>
Public Class ucSelect_Zmanim

    Private Sub SetLanguage()

        Dim WArrangement As RightToLeft

        ' Both Hebrew and ARHebrew get Hebrew captions and right-to-left layout.
        If ModPublics.InterfaceLanguage = Language.Hebrew Or ModPublics.InterfaceLanguage = Language.ARHebrew Then
            Me.btnClearAll.Text = "נקה הכל"
            Me.btnSignAll.Text = "בחר הכל"
            Me.btnOK.Text = "אשר"
            WArrangement = RightToLeft.Yes
        Else
            Me.btnClearAll.Text = "Clear All"
            Me.btnSignAll.Text = "Sign All"
            Me.btnOK.Text = "OK"
            WArrangement = RightToLeft.No
        End If

        For i As Short = 0 To (frmMain.DtZmanim.Rows.Count - 1)
            Me.chkListZmanim.RightToLeft = WArrangement
        Next
    End Sub

    Private Sub frmSelectZman_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub UpdateDtZmanim()

        ' Writing ZmanDisplay fires RowChanged, so OnRowChanged marks the table as changed.
        For i As Short = 0 To (frmMain.DtZmanim.Rows.Count - 1)
            frmMain.DtZmanim.Rows(i)("ZmanDisplay") = chkListZmanim.GetItemChecked(i)
        Next

    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Sets the changed flag for any row change in the table.
    ''' </summary>
    Private Shared Sub OnRowChanged(ByVal sender As Object, ByVal args As System.Data.DataRowChangeEventArgs)
        Zmanim_Info_2013.ModCalculateZmanim.ZmanimTableChangedDll = True
    End Sub
    Private Sub ucSelect_Zmanim_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        ' Hiding the control does nothing; the setup below runs only when it is shown.
        If Me.Visible = False Then Exit Sub
        Select Case ModPublics.InterfaceLanguage
            Case Language.Hebrew
                Me.Text = My.Settings.ZmanimFileName & " " & "בחר זמנים "
            Case Else
                Me.Text = My.Settings.ZmanimFileName & " " & "Select Zmanim"
        End Select

        Me.chkListZmanim.DataSource = frmMain.DtZmanim
        Me.chkListZmanim.DisplayMember = "ZmanName"
        ' Removing before adding keeps a single subscription, however many times the control is
        ' shown.
        RemoveHandler frmMain.DtZmanim.RowChanged, AddressOf OnRowChanged
        AddHandler frmMain.DtZmanim.RowChanged, AddressOf OnRowChanged

        'solve bug in CheckListBox that change alignment to first item
        If ModPublics.InterfaceLanguage = Language.Hebrew Then
            Me.chkListZmanim.RightToLeft = RightToLeft.Yes
        Else
            Me.chkListZmanim.RightToLeft = RightToLeft.No
        End If

        ' Item i is row i, since the list is bound to the table.
        For i As Short = 0 To (frmMain.DtZmanim.Rows.Count - 1)
            Me.chkListZmanim.SetItemChecked(i, CBool(frmMain.DtZmanim.Rows(i)("ZmanDisplay")))
        Next
        ' Runs last, so its RightToLeft choice, which also covers ARHebrew, replaces the
        ' Hebrew-only one above.
        SetLanguage()
    End Sub

    Public Event OK_Press()
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        UpdateDtZmanim()
        frmMain.RefreshZmanim()
        RaiseEvent OK_Press()
    End Sub

    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        ' Only the checks change; the table is updated on OK.
        For i As Short = 0 To Me.chkListZmanim.Items.Count - 1
            Me.chkListZmanim.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub btnSignAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignAll.Click
        For i As Short = 0 To Me.chkListZmanim.Items.Count - 1
            Me.chkListZmanim.SetItemChecked(i, True)
        Next
    End Sub
End Class
