' Opens the main window as the program does, answers the message boxes and dialogs it shows, and
' raises the events of its controls.
Imports System.ComponentModel
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui
    ' Captions of the message boxes and dialogs seen.
    Public Shown As New List(Of String)
    ' What to do with the next dialog; without it the dialog is closed.
    Public Answer As Action(Of Form)
    Private WithEvents Closer As New Timer With {.Interval = 50}

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If TypeOf open Is main OrElse Not open.Visible Then Continue For
            Shown.Add(open.Text)
            Dim act As Action(Of Form) = Answer
            Answer = Nothing
            If act Is Nothing Then open.Close() Else act(open)
        Next
    End Sub

    ' A new main window with the module's state as at the program's start, given these
    ' command-line arguments.
    Function Start(ByVal ParamArray commandLine() As String) As main
        ' A window left open by a failed test would still apply the module's flags in its Timer1.
        For Each open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            open.Close()
        Next
        Shown.Clear()
        ' Under the test host the program's folder is this one, where the build copies its files;
        ' main_Load's first notice is answered after it has set st and before a project opens.
        Answer = Sub(open As Form)
                     st = AppDomain.CurrentDomain.BaseDirectory
                     open.Close()
                 End Sub
        filename = ""
        countlegs = 0 : currentleg = 0 : countpedes = 0 : currentpedes = 0 : countwithout = 0 : currentwithout = 0
        step_number = 1 : calculated = 0 : opened = 0 : acad = 0 : new_save = 0 : update_intens = 0 : counted_phases = 0
        Cycle = 60 : Lost = 4 : T = 1 : time_step = 1
        Raise(New Global.Traffic_signals_2.My.MyApplication(), "OnStartup", New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(commandLine)))
        Closer.Start()
        Dim form As New main
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' Raises a protected On... method of a control or component.
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        Dim found As MethodInfo = Nothing
        Dim type As Type = target.GetType()
        While found Is Nothing
            found = type.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {args.GetType()}, Nothing)
            type = type.BaseType
        End While
        found.Invoke(target, New Object() {args})
    End Sub

    Sub PressEnter(ByVal target As Object)
        Raise(target, "OnKeyUp", New KeyEventArgs(Keys.Enter))
    End Sub

    Sub Tick(ByVal form As main)
        Raise(form.Timer1, "OnTick", EventArgs.Empty)
    End Sub

    ' The next file dialog gets this file and OK.
    Sub Choose(ByVal dialog As FileDialog, ByVal path As String)
        Answer = Sub(open As Form)
                     dialog.FileName = path
                     Raise(dialog, "OnFileOk", New CancelEventArgs())
                     open.Close()
                 End Sub
    End Sub

    Function TempFile(ByVal name As String) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "svetofor-tests")
        IO.Directory.CreateDirectory(folder)
        Return IO.Path.Combine(folder, name)
    End Function

    ' The example intersection, entered through the editor: "Север" with a left-turn group and a
    ' through and right group, "Юг" with one group, a crossing in phase 2 and the conflict of
    ' Север's left turns with Юг.
    Function Example() As main
        Dim form As main = Start()
        Choose(form.SaveFileDialog1, TempFile("example.светофор2"))
        form.New_ToolStripButton2.PerformClick()
        form.create_leg.PerformClick()
        form.TextBox_name_leg.Text = "Север"
        form.NumericUpDown_group.Value = 2
        form.NumericUpDown_lanes_all.Value = 2
        form.NumericUpDown_lanes_l.Value = 1
        form.TextBox_Intens_l.Text = "100"
        form.TextBox_Intens_th.Text = "300"
        form.ToolStripButton_save.PerformClick()
        form.create_leg.PerformClick()
        form.TextBox_name_leg.Text = "Юг"
        form.TextBox_Intens_l.Text = "50"
        form.TextBox_Intens_th.Text = "400"
        form.ToolStripButton_save.PerformClick()
        form.Create_pedes.PerformClick()
        form.TextBox_pedes_intens.Text = "120"
        form.NumericUpDown_pedes_phase.Value = 2
        form.ToolStripButton_save.PerformClick()
        form.Create_without.PerformClick()
        form.ListBox_without_1.SelectedIndex = 1
        form.ListBox_without_2.SelectedIndex = 3
        form.ListBox_without_2_1.SelectedIndex = 1
        form.ToolStripButton_save.PerformClick()
        Return form
    End Function

    ' Step 4, then phases of 30 and 30 s through the phase allocation dialog, applied by Timer1.
    Sub Phases(ByVal form As main)
        Raise(form.step_image_4, "OnClick", EventArgs.Empty)
        Answer = Sub(open As Form)
                     Dim dialog As phase_allocation = open
                     dialog.Text1.Text = "30"
                     dialog.Text2.Text = "30"
                     For Each box In New TextBox() {dialog.Text3, dialog.Text4, dialog.Text5, dialog.Text6, dialog.Text7, dialog.Text8}
                         box.Text = "0"
                     Next
                     dialog.Button1.PerformClick()
                 End Sub
        form.ToolStripButton_Phases_allocation.PerformClick()
        Tick(form)
    End Sub
End Module
