Public Class intens_detailed
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the nine class counts into fiz1..fiz9 and leaves it to Timer1 to write them into the
    ''' approach and sum them with the class coefficients.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo Errors
        ' Convert.ToInt32 throws on empty or non-integer text and jumps to Errors; the dialog then
        ' stays open and update_intens is not set.
        fiz1 = Convert.ToInt32(Text1.Text)
        fiz2 = Convert.ToInt32(Text2.Text)
        fiz3 = Convert.ToInt32(Text3.Text)
        fiz4 = Convert.ToInt32(Text4.Text)
        fiz5 = Convert.ToInt32(Text5.Text)
        fiz6 = Convert.ToInt32(Text6.Text)
        fiz7 = Convert.ToInt32(Text7.Text)
        fiz8 = Convert.ToInt32(Text8.Text)
        fiz9 = Convert.ToInt32(Text9.Text)
        update_intens = 1
        Me.Close()
        Exit Sub

Errors:
        MsgBox("Ошибка ввода данных!", MsgBoxStyle.Critical, "Ошибка!")
    End Sub

    Private Sub intens_detailed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text1.Text = fiz1
        Text2.Text = fiz2
        Text3.Text = fiz3
        Text4.Text = fiz4
        Text5.Text = fiz5
        Text6.Text = fiz6
        Text7.Text = fiz7
        Text8.Text = fiz8
        Text9.Text = fiz9
    End Sub
End Class
