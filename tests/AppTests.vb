''' <summary>
''' Checks the main window's start-up state and that its menu items do what the matching toolbar
''' buttons do. Each test opens a fresh window through Start. Start resets the shared module
''' counters, and Ui's Closer timer records each dialog caption in Shown and then closes the dialog,
''' so the two start-up notices come first in Shown.
''' </summary>
Public Class AppTests
    <Fact>
    Public Sub StartShowsTheDemoNoticesThenStepOne()
        Dim form As main = Start()
        Assert.Equal(New String() {"Внимание!", "Демонстрационная версия!"}, Shown.ToArray())
        Assert.Equal("Светофор 2.0", form.Text)
        Assert.True(form.StatusStrip1.Items(0).Visible)
        Assert.False(form.StatusStrip1.Items(3).Visible)
        Assert.False(form.SplitContainer1.Panel2.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub CloseEndsTheProgram()
        Dim form As main = Start()
        form.CloseToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpShowsAboutAndManual()
        Dim form As main = Start()
        ' Shown is cleared so that only the two help windows' captions are compared.
        Shown.Clear()
        form.ОПрограммеToolStripMenuItem.PerformClick()
        form.РуководствоКПрименениюToolStripMenuItem.PerformClick()
        Assert.Equal(New String() {"О программе", "Руководство к применению"}, Shown.ToArray())
        form.Close()
    End Sub

    <Fact>
    Public Sub ElementMenuItemsDoWhatTheToolbarDoes()
        Dim form As main = Start()
        form.НовыйПодходКПерекресткуToolStripMenuItem.PerformClick()
        form.TextBox_name_leg.Text = "Запад"
        form.СохранитьЭлементToolStripMenuItem.PerformClick()
        Assert.Equal("Запад", form.DataSet1.Tables(0).Rows(0)(1))
        form.НовыйПодходКПерекресткуToolStripMenuItem1.PerformClick()
        Assert.Equal(1, form.DataSet1.Tables(1).Rows.Count)
        form.ОпределитьКонфликтныеПотокиToolStripMenuItem.PerformClick()
        Assert.Equal(1, form.DataSet1.Tables(2).Rows.Count)
        ' The delete item removes the conflict, which is the element last worked on, and
        ' countwithout reads 0 again afterwards.
        form.УдалитьЭлементToolStripMenuItem.PerformClick()
        Assert.Equal(0, form.DataSet1.Tables(2).Rows.Count)
        Assert.Equal(0, countwithout)
        form.Close()
    End Sub
End Class
