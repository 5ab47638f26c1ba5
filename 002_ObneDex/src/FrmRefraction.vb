''' <summary>
''' Dialog that estimates atmospheric refraction from the pressure and temperature boxes and derives
''' the sun's altitude at sunset as minus the refraction minus the sun's half-width. Changes to
''' pressure or temperature trigger a recalculation. OK copies the result into FrmEditBaseZman.
''' </summary>
Public Class FrmRefraction

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        FrmEditBaseZman.TxtSetRiseAlt.Text = TxtSunAltitudeSunset.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Txt_Changed()
        On Error Resume Next
        Dim fltrefraction As Single
        ' Scales 34 arcminutes, in degrees, by pressure/1010 and 283/(273+T). With the defaults
        ' 1010 and 10 both ratios are 1, giving 0.5667, shown as 0.567.
        fltrefraction = 34 / 60 * (Val(TxtPres.Text) / 1010) * (283 / (273 + Val(TxtTemp.Text)))
        TxtRefraction.Text = Format(fltrefraction, "##.###")
        ' Reuses the rounded refraction text. With the defaults this gives -0.567 - 0.266 =
        ' -0.833. Editing the half-width alone does not recalculate.
        TxtSunAltitudeSunset.Text = Format(-Val(TxtRefraction.Text) - Val(TxtSunHalfWidth.Text), "##.###")
    End Sub

    Private Sub TxtPres_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPres.TextChanged
        Txt_Changed()
    End Sub

    Private Sub TxtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemp.TextChanged
        Txt_Changed()
    End Sub

    Private Sub FrmRefraction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TxtSunHalfWidth.Text = 0.266
        TxtPres.Text = 1010
        TxtTemp.Text = 10
        Txt_Changed()
    End Sub
End Class
