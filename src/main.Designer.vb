<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.new_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Open_ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.Save_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Save_as_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ЭлементыПерекресткаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.НовыйПодходКПерекресткуToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.НовыйПодходКПерекресткуToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ОпределитьКонфликтныеПотокиToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.СохранитьЭлементToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.УдалитьЭлементToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.РежимРегулированияToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.РаспределениеЗеленогоВремениПоФазамToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.УменьшениеЗеленогоВремениНа1СToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.УвеличениеЗеленогоВремениНа1СToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.СместитьВлевоНа1СToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.СместитьВправоНа1СToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ОценкаУровняToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.СправкаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.РуководствоКПрименениюToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ОПрограммеToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.New_ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.Open_ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.create_leg = New System.Windows.Forms.ToolStripButton
        Me.Create_pedes = New System.Windows.Forms.ToolStripButton
        Me.Create_without = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_save = New System.Windows.Forms.ToolStripButton
        Me.delete_leg = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_Phases_allocation = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_minus_g = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_plus_g = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_lrft_all = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_right_all = New System.Windows.Forms.ToolStripButton
        Me.ToolStripComboBox_step = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.LOS_ToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Menu_oebserv_T = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripComboBox_Lost_time = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton_export = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.Menu_T_60 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_T_45 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_T_30 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_T_15 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_T_10 = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.step_image_1 = New System.Windows.Forms.PictureBox
        Me.step_image_1_h = New System.Windows.Forms.PictureBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.step_image_2 = New System.Windows.Forms.PictureBox
        Me.step_image_2_h = New System.Windows.Forms.PictureBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.step_image_3 = New System.Windows.Forms.PictureBox
        Me.step_image_3_h = New System.Windows.Forms.PictureBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.step_image_4 = New System.Windows.Forms.PictureBox
        Me.step_image_4_h = New System.Windows.Forms.PictureBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Strip1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Strip2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Strip3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Strip4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.DataSet1 = New System.Data.DataSet
        Me.DataTable0 = New System.Data.DataTable
        Me.DataTable1 = New System.Data.DataTable
        Me.DataTable2 = New System.Data.DataTable
        Me.DataTable3 = New System.Data.DataTable
        Me.DataTable4 = New System.Data.DataTable
        Me.DataTable5 = New System.Data.DataTable
        Me.DataTable6 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.DataColumn18 = New System.Data.DataColumn
        Me.DataColumn19 = New System.Data.DataColumn
        Me.DataColumn20 = New System.Data.DataColumn
        Me.DataColumn21 = New System.Data.DataColumn
        Me.DataColumn22 = New System.Data.DataColumn
        Me.DataColumn23 = New System.Data.DataColumn
        Me.DataColumn24 = New System.Data.DataColumn
        Me.DataColumn25 = New System.Data.DataColumn
        Me.DataColumn26 = New System.Data.DataColumn
        Me.DataColumn27 = New System.Data.DataColumn
        Me.DataColumn28 = New System.Data.DataColumn
        Me.DataColumn29 = New System.Data.DataColumn
        Me.DataColumn30 = New System.Data.DataColumn
        Me.DataColumn31 = New System.Data.DataColumn
        Me.DataColumn32 = New System.Data.DataColumn
        Me.DataColumn33 = New System.Data.DataColumn
        Me.DataColumn34 = New System.Data.DataColumn
        Me.DataColumn35 = New System.Data.DataColumn
        Me.DataColumn36 = New System.Data.DataColumn
        Me.DataColumn37 = New System.Data.DataColumn
        Me.DataColumn38 = New System.Data.DataColumn
        Me.DataColumn39 = New System.Data.DataColumn
        Me.DataColumn40 = New System.Data.DataColumn
        Me.DataColumn41 = New System.Data.DataColumn
        Me.DataColumn42 = New System.Data.DataColumn
        Me.DataColumn43 = New System.Data.DataColumn
        Me.DataColumn44 = New System.Data.DataColumn
        Me.DataColumn45 = New System.Data.DataColumn
        Me.DataColumn46 = New System.Data.DataColumn
        Me.DataColumn47 = New System.Data.DataColumn
        Me.DataColumn48 = New System.Data.DataColumn
        Me.DataColumn49 = New System.Data.DataColumn
        Me.DataColumn50 = New System.Data.DataColumn
        Me.DataColumn51 = New System.Data.DataColumn
        Me.DataColumn52 = New System.Data.DataColumn
        Me.DataColumn53 = New System.Data.DataColumn
        Me.DataColumn54 = New System.Data.DataColumn
        Me.DataColumn55 = New System.Data.DataColumn
        Me.DataColumn56 = New System.Data.DataColumn
        Me.DataColumn57 = New System.Data.DataColumn
        Me.DataColumn58 = New System.Data.DataColumn
        Me.DataColumn59 = New System.Data.DataColumn
        Me.DataColumn60 = New System.Data.DataColumn
        Me.DataColumn61 = New System.Data.DataColumn
        Me.DataColumn62 = New System.Data.DataColumn
        Me.DataColumn63 = New System.Data.DataColumn
        Me.DataColumn64 = New System.Data.DataColumn
        Me.DataColumn65 = New System.Data.DataColumn
        Me.DataColumn66 = New System.Data.DataColumn
        Me.DataColumn67 = New System.Data.DataColumn
        Me.DataColumn68 = New System.Data.DataColumn
        Me.DataColumn69 = New System.Data.DataColumn
        Me.DataColumn70 = New System.Data.DataColumn
        Me.DataColumn71 = New System.Data.DataColumn
        Me.DataColumn72 = New System.Data.DataColumn
        Me.DataColumn73 = New System.Data.DataColumn
        Me.DataColumn74 = New System.Data.DataColumn
        Me.DataColumn75 = New System.Data.DataColumn
        Me.DataColumn76 = New System.Data.DataColumn
        Me.DataColumn77 = New System.Data.DataColumn
        Me.DataColumn78 = New System.Data.DataColumn
        Me.DataColumn79 = New System.Data.DataColumn
        Me.DataColumn80 = New System.Data.DataColumn
        Me.DataColumn81 = New System.Data.DataColumn
        Me.DataColumn82 = New System.Data.DataColumn
        Me.DataColumn83 = New System.Data.DataColumn
        Me.DataColumn84 = New System.Data.DataColumn
        Me.DataColumn85 = New System.Data.DataColumn
        Me.DataColumn86 = New System.Data.DataColumn
        Me.DataColumn87 = New System.Data.DataColumn
        Me.DataColumn88 = New System.Data.DataColumn
        Me.DataColumn89 = New System.Data.DataColumn
        Me.DataColumn90 = New System.Data.DataColumn
        Me.DataColumn91 = New System.Data.DataColumn
        Me.DataColumn92 = New System.Data.DataColumn
        Me.DataColumn93 = New System.Data.DataColumn
        Me.DataColumn94 = New System.Data.DataColumn
        Me.DataColumn95 = New System.Data.DataColumn
        Me.DataColumn96 = New System.Data.DataColumn
        Me.DataColumn97 = New System.Data.DataColumn
        Me.DataColumn98 = New System.Data.DataColumn
        Me.DataColumn99 = New System.Data.DataColumn
        Me.DataColumn100 = New System.Data.DataColumn
        Me.DataColumn101 = New System.Data.DataColumn
        Me.DataColumn102 = New System.Data.DataColumn
        Me.DataColumn103 = New System.Data.DataColumn
        Me.DataColumn104 = New System.Data.DataColumn
        Me.DataColumn105 = New System.Data.DataColumn
        Me.DataColumn106 = New System.Data.DataColumn
        Me.DataColumn107 = New System.Data.DataColumn
        Me.DataColumn108 = New System.Data.DataColumn
        Me.DataColumn109 = New System.Data.DataColumn
        Me.DataColumn110 = New System.Data.DataColumn
        Me.DataColumn111 = New System.Data.DataColumn
        Me.DataColumn112 = New System.Data.DataColumn
        Me.DataColumn113 = New System.Data.DataColumn
        Me.DataColumn114 = New System.Data.DataColumn
        Me.DataColumn115 = New System.Data.DataColumn
        Me.DataColumn116 = New System.Data.DataColumn
        Me.DataColumn117 = New System.Data.DataColumn
        Me.DataColumn118 = New System.Data.DataColumn
        Me.DataColumn119 = New System.Data.DataColumn
        Me.DataColumn120 = New System.Data.DataColumn
        Me.DataColumn121 = New System.Data.DataColumn
        Me.DataColumn122 = New System.Data.DataColumn
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.DataGridView_list_legs = New System.Windows.Forms.DataGridView
        Me.Column1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView_list_pedes = New System.Windows.Forms.DataGridView
        Me.CountDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView_list_without = New System.Windows.Forms.DataGridView
        Me.CountDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ListBox_legs = New System.Windows.Forms.ListBox
        Me.TreeView2 = New System.Windows.Forms.TreeView
        Me.ContextMenulegs1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox_name_leg = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.NumericUpDown_group = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.NumericUpDown_AT = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox_PHF = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.NumericUpDown_lanes_all = New System.Windows.Forms.NumericUpDown
        Me.Label26 = New System.Windows.Forms.Label
        Me.NumericUpDown_lanes_l = New System.Windows.Forms.NumericUpDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.NumericUpDown_lanes_r = New System.Windows.Forms.NumericUpDown
        Me.Label_leg_phase = New System.Windows.Forms.Label
        Me.NumericUpDown_leg_phase = New System.Windows.Forms.NumericUpDown
        Me.Label42 = New System.Windows.Forms.Label
        Me.NumericUpDown_grade = New System.Windows.Forms.NumericUpDown
        Me.CheckBox_CBD = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox_Intens_l = New System.Windows.Forms.TextBox
        Me.CheckBox_intens_l = New System.Windows.Forms.CheckBox
        Me.Button_intens_l = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox_Intens_th = New System.Windows.Forms.TextBox
        Me.CheckBox_intens_th = New System.Windows.Forms.CheckBox
        Me.Button_intens_th = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox_Intens_r = New System.Windows.Forms.TextBox
        Me.CheckBox_intens_r = New System.Windows.Forms.CheckBox
        Me.Button_intens_r = New System.Windows.Forms.Button
        Me.GroupBox_group_1 = New System.Windows.Forms.GroupBox
        Me.ComboBox_group_1 = New System.Windows.Forms.ComboBox
        Me.PictureBox_group_1 = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox_Lane_width_1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox_Pbulic_1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox_Parking_1 = New System.Windows.Forms.TextBox
        Me.GroupBox_group_2 = New System.Windows.Forms.GroupBox
        Me.ComboBox_group_2 = New System.Windows.Forms.ComboBox
        Me.PictureBox_group_2 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox_Lane_width_2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox_Pbulic_2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox_Parking_2 = New System.Windows.Forms.TextBox
        Me.GroupBox_group_3 = New System.Windows.Forms.GroupBox
        Me.ComboBox_group_3 = New System.Windows.Forms.ComboBox
        Me.PictureBox_group_3 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox_Lane_width_3 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox_Pbulic_3 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox_Parking_3 = New System.Windows.Forms.TextBox
        Me.Panel_pedes = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBox_pedes_name = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TextBox_pedes_length = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.TextBox_pedes_width = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.NumericUpDown_pedes_number_lane = New System.Windows.Forms.NumericUpDown
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBox_pedes_intens = New System.Windows.Forms.TextBox
        Me.CheckBox_pedes_all_time = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.NumericUpDown_pedes_phase = New System.Windows.Forms.NumericUpDown
        Me.Panel_without_conflict = New System.Windows.Forms.Panel
        Me.GroupBox_without = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox_name_without = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.ListBox_without_1 = New System.Windows.Forms.ListBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.ListBox_without_2 = New System.Windows.Forms.ListBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.ListBox_without_2_1 = New System.Windows.Forms.ListBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.ListBox_without_3 = New System.Windows.Forms.ListBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.ListBox_without_3_1 = New System.Windows.Forms.ListBox
        Me.CheckBox_arrow = New System.Windows.Forms.CheckBox
        Me.Panel_timing = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.TextBox_cycle_length = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox_d = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBox_LOS = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.CountDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TypeDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DelayDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LOSDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GendDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.REndDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YellowDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gend2DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.REnd2DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Yellow2DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodeconfaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupconfaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodeconfpDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PhaseDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LanesDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.THDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FwDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FgDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FpDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FbbDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FluDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ATDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GeDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GCDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.XDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VsDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.D1DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.D2DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PFDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LOSaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FrDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlpDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FrpDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ArrowconfDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodeconfaRTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupconfaRTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodeconfpRTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1280, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ЭлементыПерекресткаToolStripMenuItem, Me.РежимРегулированияToolStripMenuItem, Me.ОценкаУровняToolStripMenuItem, Me.СправкаToolStripMenuItem})
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Файл"
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.new_ToolStripMenuItem, Me.Open_ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.Save_ToolStripMenuItem, Me.Save_as_ToolStripMenuItem, Me.CloseToolStripMenuItem})
        '
        'new_ToolStripMenuItem
        '
        Me.new_ToolStripMenuItem.Name = "new_ToolStripMenuItem"
        Me.new_ToolStripMenuItem.Text = "Новый"
        '
        'Open_ToolStripMenuItem1
        '
        Me.Open_ToolStripMenuItem1.Name = "Open_ToolStripMenuItem1"
        Me.Open_ToolStripMenuItem1.Text = "Открыть"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'Save_ToolStripMenuItem
        '
        Me.Save_ToolStripMenuItem.Name = "Save_ToolStripMenuItem"
        Me.Save_ToolStripMenuItem.Text = "Сохранить"
        '
        'Save_as_ToolStripMenuItem
        '
        Me.Save_as_ToolStripMenuItem.Name = "Save_as_ToolStripMenuItem"
        Me.Save_as_ToolStripMenuItem.Text = "Сохранить как..."
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Text = "Закрыть"
        '
        'ЭлементыПерекресткаToolStripMenuItem
        '
        Me.ЭлементыПерекресткаToolStripMenuItem.Name = "ЭлементыПерекресткаToolStripMenuItem"
        Me.ЭлементыПерекресткаToolStripMenuItem.Text = "Элементы перекрестка"
        Me.ЭлементыПерекресткаToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.НовыйПодходКПерекресткуToolStripMenuItem, Me.НовыйПодходКПерекресткуToolStripMenuItem1, Me.ОпределитьКонфликтныеПотокиToolStripMenuItem, Me.ToolStripSeparator9, Me.СохранитьЭлементToolStripMenuItem, Me.УдалитьЭлементToolStripMenuItem})
        '
        'НовыйПодходКПерекресткуToolStripMenuItem
        '
        Me.НовыйПодходКПерекресткуToolStripMenuItem.Name = "НовыйПодходКПерекресткуToolStripMenuItem"
        Me.НовыйПодходКПерекресткуToolStripMenuItem.Text = "Новый подход к перекрестку"
        '
        'НовыйПодходКПерекресткуToolStripMenuItem1
        '
        Me.НовыйПодходКПерекресткуToolStripMenuItem1.Name = "НовыйПодходКПерекресткуToolStripMenuItem1"
        Me.НовыйПодходКПерекресткуToolStripMenuItem1.Text = "Новый пешеходный переход"
        '
        'ОпределитьКонфликтныеПотокиToolStripMenuItem
        '
        Me.ОпределитьКонфликтныеПотокиToolStripMenuItem.Name = "ОпределитьКонфликтныеПотокиToolStripMenuItem"
        Me.ОпределитьКонфликтныеПотокиToolStripMenuItem.Text = "Определить конфликтные потоки"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'СохранитьЭлементToolStripMenuItem
        '
        Me.СохранитьЭлементToolStripMenuItem.Name = "СохранитьЭлементToolStripMenuItem"
        Me.СохранитьЭлементToolStripMenuItem.Text = "Сохранить элемент"
        '
        'УдалитьЭлементToolStripMenuItem
        '
        Me.УдалитьЭлементToolStripMenuItem.Name = "УдалитьЭлементToolStripMenuItem"
        Me.УдалитьЭлементToolStripMenuItem.Text = "Удалить элемент"
        '
        'РежимРегулированияToolStripMenuItem
        '
        Me.РежимРегулированияToolStripMenuItem.Name = "РежимРегулированияToolStripMenuItem"
        Me.РежимРегулированияToolStripMenuItem.Text = "Режим регулирования"
        Me.РежимРегулированияToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.РаспределениеЗеленогоВремениПоФазамToolStripMenuItem, Me.УменьшениеЗеленогоВремениНа1СToolStripMenuItem, Me.УвеличениеЗеленогоВремениНа1СToolStripMenuItem, Me.СместитьВлевоНа1СToolStripMenuItem, Me.СместитьВправоНа1СToolStripMenuItem})
        '
        'РаспределениеЗеленогоВремениПоФазамToolStripMenuItem
        '
        Me.РаспределениеЗеленогоВремениПоФазамToolStripMenuItem.Name = "РаспределениеЗеленогоВремениПоФазамToolStripMenuItem"
        Me.РаспределениеЗеленогоВремениПоФазамToolStripMenuItem.Text = "Распределение зеленого времени по фазам"
        '
        'УменьшениеЗеленогоВремениНа1СToolStripMenuItem
        '
        Me.УменьшениеЗеленогоВремениНа1СToolStripMenuItem.Name = "УменьшениеЗеленогоВремениНа1СToolStripMenuItem"
        Me.УменьшениеЗеленогоВремениНа1СToolStripMenuItem.Text = "Уменьшение зеленого времени на 1 с"
        '
        'УвеличениеЗеленогоВремениНа1СToolStripMenuItem
        '
        Me.УвеличениеЗеленогоВремениНа1СToolStripMenuItem.Name = "УвеличениеЗеленогоВремениНа1СToolStripMenuItem"
        Me.УвеличениеЗеленогоВремениНа1СToolStripMenuItem.Text = "Увеличение зеленого времени на 1 с"
        '
        'СместитьВлевоНа1СToolStripMenuItem
        '
        Me.СместитьВлевоНа1СToolStripMenuItem.Name = "СместитьВлевоНа1СToolStripMenuItem"
        Me.СместитьВлевоНа1СToolStripMenuItem.Text = "Сместить влево на 1 с"
        '
        'СместитьВправоНа1СToolStripMenuItem
        '
        Me.СместитьВправоНа1СToolStripMenuItem.Name = "СместитьВправоНа1СToolStripMenuItem"
        Me.СместитьВправоНа1СToolStripMenuItem.Text = "Сместить вправо на 1 с"
        '
        'ОценкаУровняToolStripMenuItem
        '
        Me.ОценкаУровняToolStripMenuItem.Name = "ОценкаУровняToolStripMenuItem"
        Me.ОценкаУровняToolStripMenuItem.Text = "Оценка уровня обслуживания"
        Me.ОценкаУровняToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem})
        '
        'РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem
        '
        Me.РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem.Name = "РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem"
        Me.РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem.Text = "Расчет задержек и оценка уровня обслуживания (LOS)"
        '
        'СправкаToolStripMenuItem
        '
        Me.СправкаToolStripMenuItem.Name = "СправкаToolStripMenuItem"
        Me.СправкаToolStripMenuItem.Text = "Справка"
        Me.СправкаToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.РуководствоКПрименениюToolStripMenuItem, Me.ОПрограммеToolStripMenuItem})
        '
        'РуководствоКПрименениюToolStripMenuItem
        '
        Me.РуководствоКПрименениюToolStripMenuItem.Name = "РуководствоКПрименениюToolStripMenuItem"
        Me.РуководствоКПрименениюToolStripMenuItem.Text = "Руководство к применению"
        '
        'ОПрограммеToolStripMenuItem
        '
        Me.ОПрограммеToolStripMenuItem.Name = "ОПрограммеToolStripMenuItem"
        Me.ОПрограммеToolStripMenuItem.Text = "О программе"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1280, 25)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.New_ToolStripButton2, Me.Open_ToolStripButton2, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.create_leg, Me.Create_pedes, Me.Create_without, Me.ToolStripButton_save, Me.delete_leg, Me.ToolStripSeparator2, Me.ToolStripButton_Phases_allocation, Me.ToolStripButton_minus_g, Me.ToolStripButton_plus_g, Me.ToolStripButton_lrft_all, Me.ToolStripButton_right_all, Me.ToolStripComboBox_step, Me.ToolStripSeparator3, Me.LOS_ToolStripButton, Me.Menu_oebserv_T, Me.ToolStripComboBox_Lost_time, Me.ToolStripSeparator4, Me.ToolStripButton_export, Me.ToolStripButton2})
        '
        'New_ToolStripButton2
        '
        Me.New_ToolStripButton2.Name = "New_ToolStripButton2"
        Me.New_ToolStripButton2.Text = "Новый"
        '
        'Open_ToolStripButton2
        '
        Me.Open_ToolStripButton2.Name = "Open_ToolStripButton2"
        Me.Open_ToolStripButton2.Text = "Открыть"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Сохранить"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'create_leg
        '
        Me.create_leg.Name = "create_leg"
        Me.create_leg.Text = "Подход"
        '
        'Create_pedes
        '
        Me.Create_pedes.Name = "Create_pedes"
        Me.Create_pedes.Text = "Переход"
        '
        'Create_without
        '
        Me.Create_without.Name = "Create_without"
        Me.Create_without.Text = "Конфликт"
        '
        'ToolStripButton_save
        '
        Me.ToolStripButton_save.Name = "ToolStripButton_save"
        Me.ToolStripButton_save.Text = "Сохранить эл."
        '
        'delete_leg
        '
        Me.delete_leg.Name = "delete_leg"
        Me.delete_leg.Text = "Удалить эл."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripButton_Phases_allocation
        '
        Me.ToolStripButton_Phases_allocation.Name = "ToolStripButton_Phases_allocation"
        Me.ToolStripButton_Phases_allocation.Text = "Фазы"
        '
        'ToolStripButton_minus_g
        '
        Me.ToolStripButton_minus_g.Name = "ToolStripButton_minus_g"
        Me.ToolStripButton_minus_g.Text = "g-"
        '
        'ToolStripButton_plus_g
        '
        Me.ToolStripButton_plus_g.Name = "ToolStripButton_plus_g"
        Me.ToolStripButton_plus_g.Text = "g+"
        '
        'ToolStripButton_lrft_all
        '
        Me.ToolStripButton_lrft_all.Name = "ToolStripButton_lrft_all"
        Me.ToolStripButton_lrft_all.Text = "<<"
        '
        'ToolStripButton_right_all
        '
        Me.ToolStripButton_right_all.Name = "ToolStripButton_right_all"
        Me.ToolStripButton_right_all.Text = ">>"
        '
        'ToolStripComboBox_step
        '
        Me.ToolStripComboBox_step.Items.AddRange(New Object() {"1", "2", "5"})
        Me.ToolStripComboBox_step.Size = New System.Drawing.Size(40, 25)
        Me.ToolStripComboBox_step.ToolTipText = "Шаг, с"
        Me.ToolStripComboBox_step.Name = "ToolStripComboBox_step"
        Me.ToolStripComboBox_step.Text = "1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'LOS_ToolStripButton
        '
        Me.LOS_ToolStripButton.Name = "LOS_ToolStripButton"
        Me.LOS_ToolStripButton.Text = "LOS"
        '
        'Menu_oebserv_T
        '
        Me.Menu_oebserv_T.ToolTipText = "Период наблюдения"
        Me.Menu_oebserv_T.Name = "Menu_oebserv_T"
        Me.Menu_oebserv_T.Text = "T"
        '
        'ToolStripComboBox_Lost_time
        '
        Me.ToolStripComboBox_Lost_time.Items.AddRange(New Object() {"2", "3", "4", "5", "6"})
        Me.ToolStripComboBox_Lost_time.Size = New System.Drawing.Size(40, 25)
        Me.ToolStripComboBox_Lost_time.ToolTipText = "Потерянное время, с"
        Me.ToolStripComboBox_Lost_time.Name = "ToolStripComboBox_Lost_time"
        Me.ToolStripComboBox_Lost_time.Text = "4"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripButton_export
        '
        Me.ToolStripButton_export.Name = "ToolStripButton_export"
        Me.ToolStripButton_export.Text = "Excel"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "AutoCAD"
        Me.Menu_oebserv_T.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_T_60, Me.Menu_T_45, Me.Menu_T_30, Me.Menu_T_15, Me.Menu_T_10})
        '
        'Menu_T_60
        '
        Me.Menu_T_60.Checked = True
        Me.Menu_T_60.Name = "Menu_T_60"
        Me.Menu_T_60.Text = "60 мин"
        '
        'Menu_T_45
        '
        Me.Menu_T_45.Name = "Menu_T_45"
        Me.Menu_T_45.Text = "45 мин"
        '
        'Menu_T_30
        '
        Me.Menu_T_30.Name = "Menu_T_30"
        Me.Menu_T_30.Text = "30 мин"
        '
        'Menu_T_15
        '
        Me.Menu_T_15.Name = "Menu_T_15"
        Me.Menu_T_15.Text = "15 мин"
        '
        'Menu_T_10
        '
        Me.Menu_T_10.Name = "Menu_T_10"
        Me.Menu_T_10.Text = "10 мин"
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 49)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1280, 64)
        '
        'step_image_1
        '
        Me.step_image_1.BackColor = System.Drawing.Color.SteelBlue
        Me.step_image_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.step_image_1.Location = New System.Drawing.Point(14, 8)
        Me.step_image_1.Name = "step_image_1"
        Me.step_image_1.Size = New System.Drawing.Size(48, 48)
        '
        'step_image_1_h
        '
        Me.step_image_1_h.BackColor = System.Drawing.Color.White
        Me.step_image_1_h.Location = New System.Drawing.Point(10, 4)
        Me.step_image_1_h.Name = "step_image_1_h"
        Me.step_image_1_h.Size = New System.Drawing.Size(56, 56)
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(72, 26)
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "1. Подходы"
        '
        'step_image_2
        '
        Me.step_image_2.BackColor = System.Drawing.Color.SteelBlue
        Me.step_image_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.step_image_2.Location = New System.Drawing.Point(284, 8)
        Me.step_image_2.Name = "step_image_2"
        Me.step_image_2.Size = New System.Drawing.Size(48, 48)
        '
        'step_image_2_h
        '
        Me.step_image_2_h.BackColor = System.Drawing.Color.Transparent
        Me.step_image_2_h.Location = New System.Drawing.Point(280, 4)
        Me.step_image_2_h.Name = "step_image_2_h"
        Me.step_image_2_h.Size = New System.Drawing.Size(56, 56)
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(342, 26)
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "2. Пешеходные переходы"
        '
        'step_image_3
        '
        Me.step_image_3.BackColor = System.Drawing.Color.SteelBlue
        Me.step_image_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.step_image_3.Location = New System.Drawing.Point(554, 8)
        Me.step_image_3.Name = "step_image_3"
        Me.step_image_3.Size = New System.Drawing.Size(48, 48)
        '
        'step_image_3_h
        '
        Me.step_image_3_h.BackColor = System.Drawing.Color.Transparent
        Me.step_image_3_h.Location = New System.Drawing.Point(550, 4)
        Me.step_image_3_h.Name = "step_image_3_h"
        Me.step_image_3_h.Size = New System.Drawing.Size(56, 56)
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(612, 26)
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "3. Конфликтные потоки"
        '
        'step_image_4
        '
        Me.step_image_4.BackColor = System.Drawing.Color.SteelBlue
        Me.step_image_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.step_image_4.Location = New System.Drawing.Point(824, 8)
        Me.step_image_4.Name = "step_image_4"
        Me.step_image_4.Size = New System.Drawing.Size(48, 48)
        '
        'step_image_4_h
        '
        Me.step_image_4_h.BackColor = System.Drawing.Color.Transparent
        Me.step_image_4_h.Location = New System.Drawing.Point(820, 4)
        Me.step_image_4_h.Name = "step_image_4_h"
        Me.step_image_4_h.Size = New System.Drawing.Size(56, 56)
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(882, 26)
        Me.Label72.Name = "Label72"
        Me.Label72.Text = "4. Режим регулирования"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 698)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1280, 22)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Strip1, Me.Strip2, Me.Strip3, Me.Strip4})
        '
        'Strip1
        '
        Me.Strip1.Name = "Strip1"
        Me.Strip1.Text = "Шаг 1: введите подходы к перекрестку"
        '
        'Strip2
        '
        Me.Strip2.Visible = False
        Me.Strip2.Name = "Strip2"
        Me.Strip2.Text = "Шаг 2: введите пешеходные переходы"
        '
        'Strip3
        '
        Me.Strip3.Visible = False
        Me.Strip3.Name = "Strip3"
        Me.Strip3.Text = "Шаг 3: определите конфликтные потоки"
        '
        'Strip4
        '
        Me.Strip4.Visible = False
        Me.Strip4.Name = "Strip4"
        Me.Strip4.Text = "Шаг 4: задайте режим регулирования и рассчитайте задержки"
        Me.DataColumn1.ColumnName = "Column1"
        Me.DataColumn1.DataType = GetType(Integer)
        Me.DataColumn2.ColumnName = "Column2"
        Me.DataColumn3.ColumnName = "Column3"
        Me.DataColumn3.DataType = GetType(Integer)
        Me.DataColumn4.ColumnName = "Column4"
        Me.DataColumn4.DataType = GetType(Integer)
        Me.DataColumn5.ColumnName = "Column5"
        Me.DataColumn5.DataType = GetType(Decimal)
        Me.DataColumn6.ColumnName = "Column6"
        Me.DataColumn6.DataType = GetType(Integer)
        Me.DataColumn7.ColumnName = "Column7"
        Me.DataColumn7.DataType = GetType(Integer)
        Me.DataColumn8.ColumnName = "Column8"
        Me.DataColumn8.DataType = GetType(Integer)
        Me.DataColumn9.ColumnName = "Column9"
        Me.DataColumn9.DataType = GetType(Integer)
        Me.DataColumn10.ColumnName = "Column10"
        Me.DataColumn10.DataType = GetType(Integer)
        Me.DataColumn11.ColumnName = "Column11"
        Me.DataColumn11.DataType = GetType(Integer)
        Me.DataColumn12.ColumnName = "Column12"
        Me.DataColumn12.DataType = GetType(Integer)
        Me.DataColumn13.ColumnName = "Column13"
        Me.DataColumn13.DataType = GetType(Integer)
        Me.DataColumn14.ColumnName = "Column14"
        Me.DataColumn14.DataType = GetType(Integer)
        Me.DataColumn15.ColumnName = "Column15"
        Me.DataColumn15.DataType = GetType(Integer)
        Me.DataColumn16.ColumnName = "Column16"
        Me.DataColumn16.DataType = GetType(Integer)
        Me.DataColumn17.ColumnName = "Column17"
        Me.DataColumn17.DataType = GetType(Integer)
        Me.DataColumn18.ColumnName = "Column18"
        Me.DataColumn18.DataType = GetType(Integer)
        Me.DataColumn19.ColumnName = "Column19"
        Me.DataColumn19.DataType = GetType(Integer)
        Me.DataColumn20.ColumnName = "Column20"
        Me.DataColumn20.DataType = GetType(Integer)
        Me.DataColumn21.ColumnName = "Column21"
        Me.DataColumn21.DataType = GetType(Integer)
        Me.DataColumn22.ColumnName = "Column22"
        Me.DataColumn22.DataType = GetType(Integer)
        Me.DataColumn23.ColumnName = "Column23"
        Me.DataColumn23.DataType = GetType(Integer)
        Me.DataColumn24.ColumnName = "Column24"
        Me.DataColumn24.DataType = GetType(Integer)
        Me.DataColumn25.ColumnName = "Column25"
        Me.DataColumn25.DataType = GetType(Integer)
        Me.DataColumn26.ColumnName = "Column26"
        Me.DataColumn26.DataType = GetType(Integer)
        Me.DataColumn27.ColumnName = "Column27"
        Me.DataColumn27.DataType = GetType(Integer)
        Me.DataColumn28.ColumnName = "Column28"
        Me.DataColumn28.DataType = GetType(Integer)
        Me.DataColumn29.ColumnName = "Column29"
        Me.DataColumn29.DataType = GetType(Integer)
        Me.DataColumn30.ColumnName = "Column30"
        Me.DataColumn30.DataType = GetType(Integer)
        Me.DataColumn31.ColumnName = "Column31"
        Me.DataColumn31.DataType = GetType(Integer)
        Me.DataColumn32.ColumnName = "Column32"
        Me.DataColumn32.DataType = GetType(Integer)
        Me.DataColumn33.ColumnName = "Column33"
        Me.DataColumn33.DataType = GetType(Integer)
        Me.DataColumn34.ColumnName = "Column34"
        Me.DataColumn34.DataType = GetType(Integer)
        Me.DataColumn35.ColumnName = "Column35"
        Me.DataColumn35.DataType = GetType(Integer)
        Me.DataColumn36.ColumnName = "Column36"
        Me.DataColumn36.DataType = GetType(Integer)
        Me.DataColumn37.ColumnName = "Column37"
        Me.DataColumn37.DataType = GetType(Integer)
        Me.DataColumn38.ColumnName = "Column38"
        Me.DataColumn38.DataType = GetType(Integer)
        Me.DataColumn39.ColumnName = "Column39"
        Me.DataColumn39.DataType = GetType(Integer)
        Me.DataColumn40.ColumnName = "Column40"
        Me.DataColumn40.DataType = GetType(Integer)
        Me.DataColumn41.ColumnName = "Column41"
        Me.DataColumn41.DataType = GetType(Integer)
        Me.DataColumn42.ColumnName = "Column42"
        Me.DataColumn42.DataType = GetType(Decimal)
        Me.DataColumn43.ColumnName = "Column43"
        Me.DataColumn43.DataType = GetType(Integer)
        Me.DataColumn44.ColumnName = "Column44"
        Me.DataColumn44.DataType = GetType(Integer)
        Me.DataColumn45.ColumnName = "Column45"
        Me.DataColumn45.DataType = GetType(Integer)
        Me.DataColumn46.ColumnName = "Column46"
        Me.DataColumn46.DataType = GetType(Decimal)
        Me.DataColumn47.ColumnName = "Column47"
        Me.DataColumn47.DataType = GetType(Integer)
        Me.DataColumn48.ColumnName = "Column48"
        Me.DataColumn48.DataType = GetType(Integer)
        Me.DataColumn49.ColumnName = "Column49"
        Me.DataColumn49.DataType = GetType(Integer)
        Me.DataColumn50.ColumnName = "Column50"
        Me.DataColumn50.DataType = GetType(Decimal)
        Me.DataColumn51.ColumnName = "Column51"
        Me.DataColumn51.DataType = GetType(Integer)
        Me.DataColumn52.ColumnName = "Column52"
        Me.DataColumn52.DataType = GetType(Integer)
        Me.DataColumn53.ColumnName = "Column53"
        Me.DataColumn53.DataType = GetType(Integer)
        Me.DataColumn54.ColumnName = "Column54"
        Me.DataColumn54.DataType = GetType(Integer)
        Me.DataColumn55.ColumnName = "Column55"
        Me.DataColumn55.DataType = GetType(Integer)
        Me.DataColumn56.ColumnName = "Column56"
        Me.DataColumn56.DataType = GetType(Integer)
        Me.DataColumn57.ColumnName = "count"
        Me.DataColumn57.DataType = GetType(Integer)
        Me.DataColumn58.ColumnName = "name"
        Me.DataColumn59.ColumnName = "length"
        Me.DataColumn59.DataType = GetType(Decimal)
        Me.DataColumn60.ColumnName = "width"
        Me.DataColumn60.DataType = GetType(Decimal)
        Me.DataColumn61.ColumnName = "lanes"
        Me.DataColumn61.DataType = GetType(Integer)
        Me.DataColumn62.ColumnName = "intens"
        Me.DataColumn62.DataType = GetType(Integer)
        Me.DataColumn63.ColumnName = "all_time"
        Me.DataColumn63.DataType = GetType(Integer)
        Me.DataColumn64.ColumnName = "phase"
        Me.DataColumn64.DataType = GetType(Integer)
        Me.DataColumn65.ColumnName = "count"
        Me.DataColumn65.DataType = GetType(Integer)
        Me.DataColumn66.ColumnName = "name"
        Me.DataColumn67.ColumnName = "code1"
        Me.DataColumn67.DataType = GetType(Integer)
        Me.DataColumn68.ColumnName = "group1"
        Me.DataColumn68.DataType = GetType(Integer)
        Me.DataColumn69.ColumnName = "code2"
        Me.DataColumn69.DataType = GetType(Integer)
        Me.DataColumn70.ColumnName = "group2"
        Me.DataColumn70.DataType = GetType(Integer)
        Me.DataColumn71.ColumnName = "pedes2"
        Me.DataColumn71.DataType = GetType(Integer)
        Me.DataColumn72.ColumnName = "arrow"
        Me.DataColumn72.DataType = GetType(Integer)
        Me.DataColumn73.ColumnName = "code3"
        Me.DataColumn73.DataType = GetType(Integer)
        Me.DataColumn74.ColumnName = "group3"
        Me.DataColumn74.DataType = GetType(Integer)
        Me.DataColumn75.ColumnName = "pedes3"
        Me.DataColumn75.DataType = GetType(Integer)
        Me.DataColumn76.ColumnName = "count"
        Me.DataColumn76.DataType = GetType(Integer)
        Me.DataColumn77.ColumnName = "type"
        Me.DataColumn78.ColumnName = "name"
        Me.DataColumn79.ColumnName = "group"
        Me.DataColumn80.ColumnName = "delay"
        Me.DataColumn80.DataType = GetType(Decimal)
        Me.DataColumn81.ColumnName = "LOS"
        Me.DataColumn82.ColumnName = "Gend"
        Me.DataColumn82.DataType = GetType(Integer)
        Me.DataColumn83.ColumnName = "REnd"
        Me.DataColumn83.DataType = GetType(Integer)
        Me.DataColumn84.ColumnName = "Yellow"
        Me.DataColumn84.DataType = GetType(Integer)
        Me.DataColumn85.ColumnName = "Gend2"
        Me.DataColumn85.DataType = GetType(Integer)
        Me.DataColumn86.ColumnName = "REnd2"
        Me.DataColumn86.DataType = GetType(Integer)
        Me.DataColumn87.ColumnName = "Yellow2"
        Me.DataColumn87.DataType = GetType(Integer)
        Me.DataColumn88.ColumnName = "codeconfa"
        Me.DataColumn88.DataType = GetType(Integer)
        Me.DataColumn89.ColumnName = "groupconfa"
        Me.DataColumn89.DataType = GetType(Integer)
        Me.DataColumn90.ColumnName = "codeconfp"
        Me.DataColumn90.DataType = GetType(Integer)
        Me.DataColumn91.ColumnName = "phase"
        Me.DataColumn91.DataType = GetType(Integer)
        Me.DataColumn92.ColumnName = "lanes"
        Me.DataColumn92.DataType = GetType(Integer)
        Me.DataColumn93.ColumnName = "LT"
        Me.DataColumn93.DataType = GetType(Integer)
        Me.DataColumn94.ColumnName = "TH"
        Me.DataColumn94.DataType = GetType(Integer)
        Me.DataColumn95.ColumnName = "RT"
        Me.DataColumn95.DataType = GetType(Integer)
        Me.DataColumn96.ColumnName = "fw"
        Me.DataColumn96.DataType = GetType(Decimal)
        Me.DataColumn97.ColumnName = "fg"
        Me.DataColumn97.DataType = GetType(Decimal)
        Me.DataColumn98.ColumnName = "fp"
        Me.DataColumn98.DataType = GetType(Decimal)
        Me.DataColumn99.ColumnName = "fbb"
        Me.DataColumn99.DataType = GetType(Decimal)
        Me.DataColumn100.ColumnName = "fa"
        Me.DataColumn100.DataType = GetType(Decimal)
        Me.DataColumn101.ColumnName = "flu"
        Me.DataColumn101.DataType = GetType(Decimal)
        Me.DataColumn102.ColumnName = "AT"
        Me.DataColumn102.DataType = GetType(Integer)
        Me.DataColumn103.ColumnName = "S"
        Me.DataColumn103.DataType = GetType(Integer)
        Me.DataColumn104.ColumnName = "V"
        Me.DataColumn104.DataType = GetType(Integer)
        Me.DataColumn105.ColumnName = "ge"
        Me.DataColumn105.DataType = GetType(Integer)
        Me.DataColumn106.ColumnName = "g_C"
        Me.DataColumn106.DataType = GetType(Decimal)
        Me.DataColumn107.ColumnName = "c"
        Me.DataColumn107.DataType = GetType(Integer)
        Me.DataColumn108.ColumnName = "X"
        Me.DataColumn108.DataType = GetType(Decimal)
        Me.DataColumn109.ColumnName = "vs"
        Me.DataColumn109.DataType = GetType(Decimal)
        Me.DataColumn110.ColumnName = "d1"
        Me.DataColumn110.DataType = GetType(Decimal)
        Me.DataColumn111.ColumnName = "d2"
        Me.DataColumn111.DataType = GetType(Decimal)
        Me.DataColumn112.ColumnName = "PF"
        Me.DataColumn112.DataType = GetType(Decimal)
        Me.DataColumn113.ColumnName = "da"
        Me.DataColumn113.DataType = GetType(Decimal)
        Me.DataColumn114.ColumnName = "LOSa"
        Me.DataColumn115.ColumnName = "fl"
        Me.DataColumn115.DataType = GetType(Decimal)
        Me.DataColumn116.ColumnName = "fr"
        Me.DataColumn116.DataType = GetType(Decimal)
        Me.DataColumn117.ColumnName = "flp"
        Me.DataColumn117.DataType = GetType(Decimal)
        Me.DataColumn118.ColumnName = "frp"
        Me.DataColumn118.DataType = GetType(Decimal)
        Me.DataColumn119.ColumnName = "arrowconf"
        Me.DataColumn119.DataType = GetType(Integer)
        Me.DataColumn120.ColumnName = "codeconfaRT"
        Me.DataColumn120.DataType = GetType(Integer)
        Me.DataColumn121.ColumnName = "groupconfaRT"
        Me.DataColumn121.DataType = GetType(Integer)
        Me.DataColumn122.ColumnName = "codeconfpRT"
        Me.DataColumn122.DataType = GetType(Integer)
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable0, Me.DataTable1, Me.DataTable2, Me.DataTable3, Me.DataTable4, Me.DataTable5, Me.DataTable6})
        Me.DataTable0.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33, Me.DataColumn34, Me.DataColumn35, Me.DataColumn36, Me.DataColumn37, Me.DataColumn38, Me.DataColumn39, Me.DataColumn40, Me.DataColumn41, Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn45, Me.DataColumn46, Me.DataColumn47, Me.DataColumn48, Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn53, Me.DataColumn54, Me.DataColumn55, Me.DataColumn56})
        Me.DataTable0.TableName = "Table0"
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn57, Me.DataColumn58, Me.DataColumn59, Me.DataColumn60, Me.DataColumn61, Me.DataColumn62, Me.DataColumn63, Me.DataColumn64})
        Me.DataTable1.TableName = "Table1"
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn65, Me.DataColumn66, Me.DataColumn67, Me.DataColumn68, Me.DataColumn69, Me.DataColumn70, Me.DataColumn71, Me.DataColumn72, Me.DataColumn73, Me.DataColumn74, Me.DataColumn75})
        Me.DataTable2.TableName = "Table2"
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn76, Me.DataColumn77, Me.DataColumn78, Me.DataColumn79, Me.DataColumn80, Me.DataColumn81, Me.DataColumn82, Me.DataColumn83, Me.DataColumn84, Me.DataColumn85, Me.DataColumn86, Me.DataColumn87, Me.DataColumn88, Me.DataColumn89, Me.DataColumn90, Me.DataColumn91, Me.DataColumn92, Me.DataColumn93, Me.DataColumn94, Me.DataColumn95, Me.DataColumn96, Me.DataColumn97, Me.DataColumn98, Me.DataColumn99, Me.DataColumn100, Me.DataColumn101, Me.DataColumn102, Me.DataColumn103, Me.DataColumn104, Me.DataColumn105, Me.DataColumn106, Me.DataColumn107, Me.DataColumn108, Me.DataColumn109, Me.DataColumn110, Me.DataColumn111, Me.DataColumn112, Me.DataColumn113, Me.DataColumn114, Me.DataColumn115, Me.DataColumn116, Me.DataColumn117, Me.DataColumn118, Me.DataColumn119, Me.DataColumn120, Me.DataColumn121, Me.DataColumn122})
        Me.DataTable3.TableName = "Table3"
        Me.DataTable4.TableName = "Table4"
        Me.DataTable5.TableName = "Table5"
        Me.DataTable6.TableName = "Table6"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Panel2.Enabled = False
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 113)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(1280, 585)
        Me.SplitContainer1.SplitterDistance = 240
        '
        'DataGridView_list_legs
        '
        Me.DataGridView_list_legs.AllowUserToAddRows = False
        Me.DataGridView_list_legs.AllowUserToDeleteRows = False
        Me.DataGridView_list_legs.AutoGenerateColumns = False
        Me.DataGridView_list_legs.MultiSelect = False
        Me.DataGridView_list_legs.ReadOnly = True
        Me.DataGridView_list_legs.RowHeadersVisible = False
        Me.DataGridView_list_legs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_list_legs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_list_legs.ContextMenuStrip = Me.ContextMenulegs1
        Me.DataGridView_list_legs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1DataGridViewTextBoxColumn, Me.Column2DataGridViewTextBoxColumn})
        Me.DataGridView_list_legs.DataSource = Me.DataTable0
        Me.DataGridView_list_legs.Name = "DataGridView_list_legs"
        Me.Column1DataGridViewTextBoxColumn.DataPropertyName = "Column1"
        Me.Column1DataGridViewTextBoxColumn.HeaderText = "Код"
        Me.Column1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2DataGridViewTextBoxColumn.DataPropertyName = "Column2"
        Me.Column2DataGridViewTextBoxColumn.HeaderText = "Подход"
        Me.Column2DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridView_list_pedes
        '
        Me.DataGridView_list_pedes.AllowUserToAddRows = False
        Me.DataGridView_list_pedes.AllowUserToDeleteRows = False
        Me.DataGridView_list_pedes.AutoGenerateColumns = False
        Me.DataGridView_list_pedes.MultiSelect = False
        Me.DataGridView_list_pedes.ReadOnly = True
        Me.DataGridView_list_pedes.RowHeadersVisible = False
        Me.DataGridView_list_pedes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_list_pedes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_list_pedes.Visible = False
        Me.DataGridView_list_pedes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CountDataGridViewTextBoxColumn3, Me.NameDataGridViewTextBoxColumn4})
        Me.DataGridView_list_pedes.DataSource = Me.DataTable1
        Me.DataGridView_list_pedes.Name = "DataGridView_list_pedes"
        Me.CountDataGridViewTextBoxColumn3.DataPropertyName = "count"
        Me.CountDataGridViewTextBoxColumn3.HeaderText = "Код"
        Me.CountDataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NameDataGridViewTextBoxColumn4.DataPropertyName = "name"
        Me.NameDataGridViewTextBoxColumn4.HeaderText = "Переход"
        Me.NameDataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridView_list_without
        '
        Me.DataGridView_list_without.AllowUserToAddRows = False
        Me.DataGridView_list_without.AllowUserToDeleteRows = False
        Me.DataGridView_list_without.AutoGenerateColumns = False
        Me.DataGridView_list_without.MultiSelect = False
        Me.DataGridView_list_without.ReadOnly = True
        Me.DataGridView_list_without.RowHeadersVisible = False
        Me.DataGridView_list_without.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_list_without.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_list_without.Visible = False
        Me.DataGridView_list_without.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CountDataGridViewTextBoxColumn4, Me.NameDataGridViewTextBoxColumn5})
        Me.DataGridView_list_without.DataSource = Me.DataTable2
        Me.DataGridView_list_without.Name = "DataGridView_list_without"
        Me.CountDataGridViewTextBoxColumn4.DataPropertyName = "count"
        Me.CountDataGridViewTextBoxColumn4.HeaderText = "Код"
        Me.CountDataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NameDataGridViewTextBoxColumn5.DataPropertyName = "name"
        Me.NameDataGridViewTextBoxColumn5.HeaderText = "Конфликт"
        Me.NameDataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ListBox_legs
        '
        Me.ListBox_legs.Visible = False
        Me.ListBox_legs.Location = New System.Drawing.Point(0, 0)
        Me.ListBox_legs.Name = "ListBox_legs"
        Me.ListBox_legs.Size = New System.Drawing.Size(120, 95)
        '
        'TreeView2
        '
        Me.TreeView2.Nodes.Add("Перекресток")
        Me.TreeView2.Visible = False
        Me.TreeView2.Location = New System.Drawing.Point(0, 0)
        Me.TreeView2.Name = "TreeView2"
        Me.TreeView2.Size = New System.Drawing.Size(120, 95)
        '
        'ContextMenulegs1
        '
        Me.ContextMenulegs1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4})
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Обновить"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Название подхода"
        '
        'TextBox_name_leg
        '
        Me.TextBox_name_leg.Location = New System.Drawing.Point(190, 10)
        Me.TextBox_name_leg.Name = "TextBox_name_leg"
        Me.TextBox_name_leg.Size = New System.Drawing.Size(180, 20)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Число групп полос"
        '
        'NumericUpDown_group
        '
        Me.NumericUpDown_group.Maximum = 3
        Me.NumericUpDown_group.Minimum = 1
        Me.NumericUpDown_group.Location = New System.Drawing.Point(190, 36)
        Me.NumericUpDown_group.Name = "NumericUpDown_group"
        Me.NumericUpDown_group.Size = New System.Drawing.Size(60, 20)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Тип прибытия (AT)"
        '
        'NumericUpDown_AT
        '
        Me.NumericUpDown_AT.Maximum = 6
        Me.NumericUpDown_AT.Minimum = 1
        Me.NumericUpDown_AT.Location = New System.Drawing.Point(190, 62)
        Me.NumericUpDown_AT.Name = "NumericUpDown_AT"
        Me.NumericUpDown_AT.Size = New System.Drawing.Size(60, 20)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Коэффициент PHF"
        '
        'ComboBox_PHF
        '
        Me.ComboBox_PHF.Items.AddRange(New Object() {"0,8", "0,85", "0,9", "0,95", "1"})
        Me.ComboBox_PHF.Location = New System.Drawing.Point(190, 88)
        Me.ComboBox_PHF.Name = "ComboBox_PHF"
        Me.ComboBox_PHF.Size = New System.Drawing.Size(60, 21)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 117)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Число полос всего"
        '
        'NumericUpDown_lanes_all
        '
        Me.NumericUpDown_lanes_all.Maximum = 10
        Me.NumericUpDown_lanes_all.Minimum = 1
        Me.NumericUpDown_lanes_all.Location = New System.Drawing.Point(190, 114)
        Me.NumericUpDown_lanes_all.Name = "NumericUpDown_lanes_all"
        Me.NumericUpDown_lanes_all.Size = New System.Drawing.Size(60, 20)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 143)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Полос для левого поворота"
        '
        'NumericUpDown_lanes_l
        '
        Me.NumericUpDown_lanes_l.Maximum = 10
        Me.NumericUpDown_lanes_l.Minimum = 0
        Me.NumericUpDown_lanes_l.Location = New System.Drawing.Point(190, 140)
        Me.NumericUpDown_lanes_l.Name = "NumericUpDown_lanes_l"
        Me.NumericUpDown_lanes_l.Size = New System.Drawing.Size(60, 20)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 169)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Полос для правого поворота"
        '
        'NumericUpDown_lanes_r
        '
        Me.NumericUpDown_lanes_r.Maximum = 10
        Me.NumericUpDown_lanes_r.Minimum = 0
        Me.NumericUpDown_lanes_r.Location = New System.Drawing.Point(190, 166)
        Me.NumericUpDown_lanes_r.Name = "NumericUpDown_lanes_r"
        Me.NumericUpDown_lanes_r.Size = New System.Drawing.Size(60, 20)
        '
        'Label_leg_phase
        '
        Me.Label_leg_phase.AutoSize = True
        Me.Label_leg_phase.Location = New System.Drawing.Point(10, 195)
        Me.Label_leg_phase.Name = "Label_leg_phase"
        Me.Label_leg_phase.Text = "Фаза"
        '
        'NumericUpDown_leg_phase
        '
        Me.NumericUpDown_leg_phase.Maximum = 8
        Me.NumericUpDown_leg_phase.Minimum = 1
        Me.NumericUpDown_leg_phase.Location = New System.Drawing.Point(190, 192)
        Me.NumericUpDown_leg_phase.Name = "NumericUpDown_leg_phase"
        Me.NumericUpDown_leg_phase.Size = New System.Drawing.Size(60, 20)
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(10, 221)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Уклон, %"
        '
        'NumericUpDown_grade
        '
        Me.NumericUpDown_grade.Maximum = 10
        Me.NumericUpDown_grade.Minimum = -10
        Me.NumericUpDown_grade.Location = New System.Drawing.Point(190, 218)
        Me.NumericUpDown_grade.Name = "NumericUpDown_grade"
        Me.NumericUpDown_grade.Size = New System.Drawing.Size(60, 20)
        '
        'CheckBox_CBD
        '
        Me.CheckBox_CBD.Location = New System.Drawing.Point(10, 244)
        Me.CheckBox_CBD.Name = "CheckBox_CBD"
        Me.CheckBox_CBD.Size = New System.Drawing.Size(250, 20)
        Me.CheckBox_CBD.Text = "Центральный деловой район"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(420, 13)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Налево, авт/ч"
        '
        'TextBox_Intens_l
        '
        Me.TextBox_Intens_l.Location = New System.Drawing.Point(530, 10)
        Me.TextBox_Intens_l.Name = "TextBox_Intens_l"
        Me.TextBox_Intens_l.Size = New System.Drawing.Size(60, 20)
        '
        'CheckBox_intens_l
        '
        Me.CheckBox_intens_l.Location = New System.Drawing.Point(600, 10)
        Me.CheckBox_intens_l.Name = "CheckBox_intens_l"
        Me.CheckBox_intens_l.Size = New System.Drawing.Size(95, 20)
        Me.CheckBox_intens_l.Text = "по классам"
        '
        'Button_intens_l
        '
        Me.Button_intens_l.Enabled = False
        Me.Button_intens_l.Location = New System.Drawing.Point(700, 9)
        Me.Button_intens_l.Name = "Button_intens_l"
        Me.Button_intens_l.Size = New System.Drawing.Size(30, 22)
        Me.Button_intens_l.Text = "..."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(420, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Прямо, авт/ч"
        '
        'TextBox_Intens_th
        '
        Me.TextBox_Intens_th.Location = New System.Drawing.Point(530, 36)
        Me.TextBox_Intens_th.Name = "TextBox_Intens_th"
        Me.TextBox_Intens_th.Size = New System.Drawing.Size(60, 20)
        '
        'CheckBox_intens_th
        '
        Me.CheckBox_intens_th.Location = New System.Drawing.Point(600, 36)
        Me.CheckBox_intens_th.Name = "CheckBox_intens_th"
        Me.CheckBox_intens_th.Size = New System.Drawing.Size(95, 20)
        Me.CheckBox_intens_th.Text = "по классам"
        '
        'Button_intens_th
        '
        Me.Button_intens_th.Enabled = False
        Me.Button_intens_th.Location = New System.Drawing.Point(700, 35)
        Me.Button_intens_th.Name = "Button_intens_th"
        Me.Button_intens_th.Size = New System.Drawing.Size(30, 22)
        Me.Button_intens_th.Text = "..."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(420, 65)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Направо, авт/ч"
        '
        'TextBox_Intens_r
        '
        Me.TextBox_Intens_r.Location = New System.Drawing.Point(530, 62)
        Me.TextBox_Intens_r.Name = "TextBox_Intens_r"
        Me.TextBox_Intens_r.Size = New System.Drawing.Size(60, 20)
        '
        'CheckBox_intens_r
        '
        Me.CheckBox_intens_r.Location = New System.Drawing.Point(600, 62)
        Me.CheckBox_intens_r.Name = "CheckBox_intens_r"
        Me.CheckBox_intens_r.Size = New System.Drawing.Size(95, 20)
        Me.CheckBox_intens_r.Text = "по классам"
        '
        'Button_intens_r
        '
        Me.Button_intens_r.Enabled = False
        Me.Button_intens_r.Location = New System.Drawing.Point(700, 61)
        Me.Button_intens_r.Name = "Button_intens_r"
        Me.Button_intens_r.Size = New System.Drawing.Size(30, 22)
        Me.Button_intens_r.Text = "..."
        '
        'GroupBox_group_1
        '
        Me.GroupBox_group_1.Location = New System.Drawing.Point(10, 275)
        Me.GroupBox_group_1.Name = "GroupBox_group_1"
        Me.GroupBox_group_1.Size = New System.Drawing.Size(240, 150)
        Me.GroupBox_group_1.Text = "Группа полос 1"
        '
        'ComboBox_group_1
        '
        Me.ComboBox_group_1.Location = New System.Drawing.Point(10, 20)
        Me.ComboBox_group_1.Name = "ComboBox_group_1"
        Me.ComboBox_group_1.Size = New System.Drawing.Size(220, 21)
        '
        'PictureBox_group_1
        '
        Me.PictureBox_group_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox_group_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_group_1.Location = New System.Drawing.Point(10, 50)
        Me.PictureBox_group_1.Name = "PictureBox_group_1"
        Me.PictureBox_group_1.Size = New System.Drawing.Size(64, 64)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(80, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Ширина полосы, м"
        '
        'TextBox_Lane_width_1
        '
        Me.TextBox_Lane_width_1.Location = New System.Drawing.Point(190, 50)
        Me.TextBox_Lane_width_1.Name = "TextBox_Lane_width_1"
        Me.TextBox_Lane_width_1.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Lane_width_1.Text = "3,6"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Автобусов, ед/ч"
        '
        'TextBox_Pbulic_1
        '
        Me.TextBox_Pbulic_1.Location = New System.Drawing.Point(190, 76)
        Me.TextBox_Pbulic_1.Name = "TextBox_Pbulic_1"
        Me.TextBox_Pbulic_1.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Pbulic_1.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(80, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Парковок, ед/ч"
        '
        'TextBox_Parking_1
        '
        Me.TextBox_Parking_1.Location = New System.Drawing.Point(190, 102)
        Me.TextBox_Parking_1.Name = "TextBox_Parking_1"
        Me.TextBox_Parking_1.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Parking_1.Text = "0"
        '
        'GroupBox_group_2
        '
        Me.GroupBox_group_2.Location = New System.Drawing.Point(260, 275)
        Me.GroupBox_group_2.Name = "GroupBox_group_2"
        Me.GroupBox_group_2.Size = New System.Drawing.Size(240, 150)
        Me.GroupBox_group_2.Text = "Группа полос 2"
        '
        'ComboBox_group_2
        '
        Me.ComboBox_group_2.Location = New System.Drawing.Point(10, 20)
        Me.ComboBox_group_2.Name = "ComboBox_group_2"
        Me.ComboBox_group_2.Size = New System.Drawing.Size(220, 21)
        '
        'PictureBox_group_2
        '
        Me.PictureBox_group_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox_group_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_group_2.Location = New System.Drawing.Point(10, 50)
        Me.PictureBox_group_2.Name = "PictureBox_group_2"
        Me.PictureBox_group_2.Size = New System.Drawing.Size(64, 64)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(80, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Ширина полосы, м"
        '
        'TextBox_Lane_width_2
        '
        Me.TextBox_Lane_width_2.Location = New System.Drawing.Point(190, 50)
        Me.TextBox_Lane_width_2.Name = "TextBox_Lane_width_2"
        Me.TextBox_Lane_width_2.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Lane_width_2.Text = "3,6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(80, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Автобусов, ед/ч"
        '
        'TextBox_Pbulic_2
        '
        Me.TextBox_Pbulic_2.Location = New System.Drawing.Point(190, 76)
        Me.TextBox_Pbulic_2.Name = "TextBox_Pbulic_2"
        Me.TextBox_Pbulic_2.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Pbulic_2.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(80, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Парковок, ед/ч"
        '
        'TextBox_Parking_2
        '
        Me.TextBox_Parking_2.Location = New System.Drawing.Point(190, 102)
        Me.TextBox_Parking_2.Name = "TextBox_Parking_2"
        Me.TextBox_Parking_2.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Parking_2.Text = "0"
        '
        'GroupBox_group_3
        '
        Me.GroupBox_group_3.Location = New System.Drawing.Point(510, 275)
        Me.GroupBox_group_3.Name = "GroupBox_group_3"
        Me.GroupBox_group_3.Size = New System.Drawing.Size(240, 150)
        Me.GroupBox_group_3.Text = "Группа полос 3"
        '
        'ComboBox_group_3
        '
        Me.ComboBox_group_3.Location = New System.Drawing.Point(10, 20)
        Me.ComboBox_group_3.Name = "ComboBox_group_3"
        Me.ComboBox_group_3.Size = New System.Drawing.Size(220, 21)
        '
        'PictureBox_group_3
        '
        Me.PictureBox_group_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox_group_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_group_3.Location = New System.Drawing.Point(10, 50)
        Me.PictureBox_group_3.Name = "PictureBox_group_3"
        Me.PictureBox_group_3.Size = New System.Drawing.Size(64, 64)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(80, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Ширина полосы, м"
        '
        'TextBox_Lane_width_3
        '
        Me.TextBox_Lane_width_3.Location = New System.Drawing.Point(190, 50)
        Me.TextBox_Lane_width_3.Name = "TextBox_Lane_width_3"
        Me.TextBox_Lane_width_3.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Lane_width_3.Text = "3,6"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(80, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Автобусов, ед/ч"
        '
        'TextBox_Pbulic_3
        '
        Me.TextBox_Pbulic_3.Location = New System.Drawing.Point(190, 76)
        Me.TextBox_Pbulic_3.Name = "TextBox_Pbulic_3"
        Me.TextBox_Pbulic_3.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Pbulic_3.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(80, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Парковок, ед/ч"
        '
        'TextBox_Parking_3
        '
        Me.TextBox_Parking_3.Location = New System.Drawing.Point(190, 102)
        Me.TextBox_Parking_3.Name = "TextBox_Parking_3"
        Me.TextBox_Parking_3.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Parking_3.Text = "0"
        '
        'Panel_pedes
        '
        Me.Panel_pedes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_pedes.Visible = False
        Me.Panel_pedes.Name = "Panel_pedes"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 13)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Название перехода"
        '
        'TextBox_pedes_name
        '
        Me.TextBox_pedes_name.Location = New System.Drawing.Point(190, 10)
        Me.TextBox_pedes_name.Name = "TextBox_pedes_name"
        Me.TextBox_pedes_name.Size = New System.Drawing.Size(180, 20)
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 39)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Длина, м"
        '
        'TextBox_pedes_length
        '
        Me.TextBox_pedes_length.Location = New System.Drawing.Point(190, 36)
        Me.TextBox_pedes_length.Name = "TextBox_pedes_length"
        Me.TextBox_pedes_length.Size = New System.Drawing.Size(60, 20)
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 65)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Ширина, м"
        '
        'TextBox_pedes_width
        '
        Me.TextBox_pedes_width.Location = New System.Drawing.Point(190, 62)
        Me.TextBox_pedes_width.Name = "TextBox_pedes_width"
        Me.TextBox_pedes_width.Size = New System.Drawing.Size(60, 20)
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 91)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Число пересекаемых полос"
        '
        'NumericUpDown_pedes_number_lane
        '
        Me.NumericUpDown_pedes_number_lane.Maximum = 10
        Me.NumericUpDown_pedes_number_lane.Minimum = 1
        Me.NumericUpDown_pedes_number_lane.Location = New System.Drawing.Point(190, 88)
        Me.NumericUpDown_pedes_number_lane.Name = "NumericUpDown_pedes_number_lane"
        Me.NumericUpDown_pedes_number_lane.Size = New System.Drawing.Size(60, 20)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 117)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Пешеходов в час"
        '
        'TextBox_pedes_intens
        '
        Me.TextBox_pedes_intens.Location = New System.Drawing.Point(190, 114)
        Me.TextBox_pedes_intens.Name = "TextBox_pedes_intens"
        Me.TextBox_pedes_intens.Size = New System.Drawing.Size(60, 20)
        '
        'CheckBox_pedes_all_time
        '
        Me.CheckBox_pedes_all_time.Location = New System.Drawing.Point(10, 140)
        Me.CheckBox_pedes_all_time.Name = "CheckBox_pedes_all_time"
        Me.CheckBox_pedes_all_time.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox_pedes_all_time.Text = "Движение пешеходов разрешено все время"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 169)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Фаза"
        '
        'NumericUpDown_pedes_phase
        '
        Me.NumericUpDown_pedes_phase.Maximum = 8
        Me.NumericUpDown_pedes_phase.Minimum = 1
        Me.NumericUpDown_pedes_phase.Location = New System.Drawing.Point(190, 166)
        Me.NumericUpDown_pedes_phase.Name = "NumericUpDown_pedes_phase"
        Me.NumericUpDown_pedes_phase.Size = New System.Drawing.Size(60, 20)
        '
        'Panel_without_conflict
        '
        Me.Panel_without_conflict.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_without_conflict.Visible = False
        Me.Panel_without_conflict.Name = "Panel_without_conflict"
        '
        'GroupBox_without
        '
        Me.GroupBox_without.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox_without.Name = "GroupBox_without"
        Me.GroupBox_without.Text = "Конфликтные потоки"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 23)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Название"
        '
        'TextBox_name_without
        '
        Me.TextBox_name_without.Location = New System.Drawing.Point(120, 20)
        Me.TextBox_name_without.Name = "TextBox_name_without"
        Me.TextBox_name_without.Size = New System.Drawing.Size(200, 20)
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 50)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Группа движения"
        '
        'ListBox_without_1
        '
        Me.ListBox_without_1.Location = New System.Drawing.Point(10, 68)
        Me.ListBox_without_1.Name = "ListBox_without_1"
        Me.ListBox_without_1.Size = New System.Drawing.Size(360, 82)
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(10, 160)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Встречная группа (левый поворот)"
        '
        'ListBox_without_2
        '
        Me.ListBox_without_2.Location = New System.Drawing.Point(10, 178)
        Me.ListBox_without_2.Name = "ListBox_without_2"
        Me.ListBox_without_2.Size = New System.Drawing.Size(360, 82)
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(380, 160)
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "Пешеходный переход (левый поворот)"
        '
        'ListBox_without_2_1
        '
        Me.ListBox_without_2_1.Location = New System.Drawing.Point(380, 178)
        Me.ListBox_without_2_1.Name = "ListBox_without_2_1"
        Me.ListBox_without_2_1.Size = New System.Drawing.Size(360, 82)
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(10, 300)
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "Конфликтная группа (правый поворот)"
        '
        'ListBox_without_3
        '
        Me.ListBox_without_3.Location = New System.Drawing.Point(10, 318)
        Me.ListBox_without_3.Name = "ListBox_without_3"
        Me.ListBox_without_3.Size = New System.Drawing.Size(360, 82)
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(380, 300)
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "Пешеходный переход (правый поворот)"
        '
        'ListBox_without_3_1
        '
        Me.ListBox_without_3_1.Location = New System.Drawing.Point(380, 318)
        Me.ListBox_without_3_1.Name = "ListBox_without_3_1"
        Me.ListBox_without_3_1.Size = New System.Drawing.Size(360, 82)
        '
        'CheckBox_arrow
        '
        Me.CheckBox_arrow.Location = New System.Drawing.Point(10, 268)
        Me.CheckBox_arrow.Name = "CheckBox_arrow"
        Me.CheckBox_arrow.Size = New System.Drawing.Size(360, 20)
        Me.CheckBox_arrow.Text = "Защищенный левый поворот (стрелка)"
        '
        'Panel_timing
        '
        Me.Panel_timing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_timing.Visible = False
        Me.Panel_timing.Name = "Panel_timing"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(10, 13)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Длина цикла, с"
        '
        'TextBox_cycle_length
        '
        Me.TextBox_cycle_length.Location = New System.Drawing.Point(110, 10)
        Me.TextBox_cycle_length.Name = "TextBox_cycle_length"
        Me.TextBox_cycle_length.Size = New System.Drawing.Size(50, 20)
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(200, 13)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Средняя задержка, с"
        '
        'TextBox_d
        '
        Me.TextBox_d.ReadOnly = True
        Me.TextBox_d.Location = New System.Drawing.Point(330, 10)
        Me.TextBox_d.Name = "TextBox_d"
        Me.TextBox_d.Size = New System.Drawing.Size(60, 20)
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(420, 13)
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "LOS"
        '
        'TextBox_LOS
        '
        Me.TextBox_LOS.ReadOnly = True
        Me.TextBox_LOS.Location = New System.Drawing.Point(460, 10)
        Me.TextBox_LOS.Name = "TextBox_LOS"
        Me.TextBox_LOS.Size = New System.Drawing.Size(40, 20)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(10, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(520, 240)
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AutoGenerateColumns = False
        Me.DataGridView4.MultiSelect = False
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView4.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CountDataGridViewTextBoxColumn1, Me.TypeDataGridViewTextBoxColumn1, Me.NameDataGridViewTextBoxColumn2, Me.GroupDataGridViewTextBoxColumn2, Me.DelayDataGridViewTextBoxColumn2, Me.LOSDataGridViewTextBoxColumn2, Me.GendDataGridViewTextBoxColumn, Me.REndDataGridViewTextBoxColumn, Me.YellowDataGridViewTextBoxColumn, Me.Gend2DataGridViewTextBoxColumn1, Me.REnd2DataGridViewTextBoxColumn1, Me.Yellow2DataGridViewTextBoxColumn1, Me.CodeconfaDataGridViewTextBoxColumn, Me.GroupconfaDataGridViewTextBoxColumn, Me.CodeconfpDataGridViewTextBoxColumn, Me.PhaseDataGridViewTextBoxColumn1, Me.LanesDataGridViewTextBoxColumn1, Me.LTDataGridViewTextBoxColumn, Me.THDataGridViewTextBoxColumn, Me.RTDataGridViewTextBoxColumn, Me.FwDataGridViewTextBoxColumn1, Me.FgDataGridViewTextBoxColumn1, Me.FpDataGridViewTextBoxColumn1, Me.FbbDataGridViewTextBoxColumn1, Me.FaDataGridViewTextBoxColumn1, Me.FluDataGridViewTextBoxColumn1, Me.ATDataGridViewTextBoxColumn1, Me.SDataGridViewTextBoxColumn1, Me.VDataGridViewTextBoxColumn1, Me.GeDataGridViewTextBoxColumn1, Me.GCDataGridViewTextBoxColumn1, Me.CDataGridViewTextBoxColumn1, Me.XDataGridViewTextBoxColumn1, Me.VsDataGridViewTextBoxColumn1, Me.D1DataGridViewTextBoxColumn1, Me.D2DataGridViewTextBoxColumn1, Me.PFDataGridViewTextBoxColumn1, Me.DaDataGridViewTextBoxColumn1, Me.LOSaDataGridViewTextBoxColumn1, Me.FlDataGridViewTextBoxColumn1, Me.FrDataGridViewTextBoxColumn1, Me.FlpDataGridViewTextBoxColumn1, Me.FrpDataGridViewTextBoxColumn1, Me.ArrowconfDataGridViewTextBoxColumn, Me.CodeconfaRTDataGridViewTextBoxColumn, Me.GroupconfaRTDataGridViewTextBoxColumn, Me.CodeconfpRTDataGridViewTextBoxColumn})
        Me.DataGridView4.DataSource = Me.DataTable3
        Me.DataGridView4.Location = New System.Drawing.Point(10, 290)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Size = New System.Drawing.Size(820, 250)
        Me.CountDataGridViewTextBoxColumn1.DataPropertyName = "count"
        Me.CountDataGridViewTextBoxColumn1.HeaderText = "count"
        Me.CountDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TypeDataGridViewTextBoxColumn1.DataPropertyName = "type"
        Me.TypeDataGridViewTextBoxColumn1.HeaderText = "type"
        Me.TypeDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NameDataGridViewTextBoxColumn2.DataPropertyName = "name"
        Me.NameDataGridViewTextBoxColumn2.HeaderText = "name"
        Me.NameDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GroupDataGridViewTextBoxColumn2.DataPropertyName = "group"
        Me.GroupDataGridViewTextBoxColumn2.HeaderText = "group"
        Me.GroupDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DelayDataGridViewTextBoxColumn2.DataPropertyName = "delay"
        Me.DelayDataGridViewTextBoxColumn2.HeaderText = "delay"
        Me.DelayDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LOSDataGridViewTextBoxColumn2.DataPropertyName = "LOS"
        Me.LOSDataGridViewTextBoxColumn2.HeaderText = "LOS"
        Me.LOSDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GendDataGridViewTextBoxColumn.DataPropertyName = "Gend"
        Me.GendDataGridViewTextBoxColumn.HeaderText = "Gend"
        Me.GendDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.REndDataGridViewTextBoxColumn.DataPropertyName = "REnd"
        Me.REndDataGridViewTextBoxColumn.HeaderText = "REnd"
        Me.REndDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YellowDataGridViewTextBoxColumn.DataPropertyName = "Yellow"
        Me.YellowDataGridViewTextBoxColumn.HeaderText = "Yellow"
        Me.YellowDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Gend2DataGridViewTextBoxColumn1.DataPropertyName = "Gend2"
        Me.Gend2DataGridViewTextBoxColumn1.HeaderText = "Gend2"
        Me.Gend2DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.REnd2DataGridViewTextBoxColumn1.DataPropertyName = "REnd2"
        Me.REnd2DataGridViewTextBoxColumn1.HeaderText = "REnd2"
        Me.REnd2DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Yellow2DataGridViewTextBoxColumn1.DataPropertyName = "Yellow2"
        Me.Yellow2DataGridViewTextBoxColumn1.HeaderText = "Yellow2"
        Me.Yellow2DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CodeconfaDataGridViewTextBoxColumn.DataPropertyName = "codeconfa"
        Me.CodeconfaDataGridViewTextBoxColumn.HeaderText = "codeconfa"
        Me.CodeconfaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GroupconfaDataGridViewTextBoxColumn.DataPropertyName = "groupconfa"
        Me.GroupconfaDataGridViewTextBoxColumn.HeaderText = "groupconfa"
        Me.GroupconfaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CodeconfpDataGridViewTextBoxColumn.DataPropertyName = "codeconfp"
        Me.CodeconfpDataGridViewTextBoxColumn.HeaderText = "codeconfp"
        Me.CodeconfpDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PhaseDataGridViewTextBoxColumn1.DataPropertyName = "phase"
        Me.PhaseDataGridViewTextBoxColumn1.HeaderText = "phase"
        Me.PhaseDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LanesDataGridViewTextBoxColumn1.DataPropertyName = "lanes"
        Me.LanesDataGridViewTextBoxColumn1.HeaderText = "lanes"
        Me.LanesDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LTDataGridViewTextBoxColumn.DataPropertyName = "LT"
        Me.LTDataGridViewTextBoxColumn.HeaderText = "LT"
        Me.LTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.THDataGridViewTextBoxColumn.DataPropertyName = "TH"
        Me.THDataGridViewTextBoxColumn.HeaderText = "TH"
        Me.THDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RTDataGridViewTextBoxColumn.DataPropertyName = "RT"
        Me.RTDataGridViewTextBoxColumn.HeaderText = "RT"
        Me.RTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FwDataGridViewTextBoxColumn1.DataPropertyName = "fw"
        Me.FwDataGridViewTextBoxColumn1.HeaderText = "fw"
        Me.FwDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FgDataGridViewTextBoxColumn1.DataPropertyName = "fg"
        Me.FgDataGridViewTextBoxColumn1.HeaderText = "fg"
        Me.FgDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FpDataGridViewTextBoxColumn1.DataPropertyName = "fp"
        Me.FpDataGridViewTextBoxColumn1.HeaderText = "fp"
        Me.FpDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FbbDataGridViewTextBoxColumn1.DataPropertyName = "fbb"
        Me.FbbDataGridViewTextBoxColumn1.HeaderText = "fbb"
        Me.FbbDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FaDataGridViewTextBoxColumn1.DataPropertyName = "fa"
        Me.FaDataGridViewTextBoxColumn1.HeaderText = "fa"
        Me.FaDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FluDataGridViewTextBoxColumn1.DataPropertyName = "flu"
        Me.FluDataGridViewTextBoxColumn1.HeaderText = "flu"
        Me.FluDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ATDataGridViewTextBoxColumn1.DataPropertyName = "AT"
        Me.ATDataGridViewTextBoxColumn1.HeaderText = "AT"
        Me.ATDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SDataGridViewTextBoxColumn1.DataPropertyName = "S"
        Me.SDataGridViewTextBoxColumn1.HeaderText = "S"
        Me.SDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VDataGridViewTextBoxColumn1.DataPropertyName = "V"
        Me.VDataGridViewTextBoxColumn1.HeaderText = "V"
        Me.VDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GeDataGridViewTextBoxColumn1.DataPropertyName = "ge"
        Me.GeDataGridViewTextBoxColumn1.HeaderText = "ge"
        Me.GeDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GCDataGridViewTextBoxColumn1.DataPropertyName = "g_C"
        Me.GCDataGridViewTextBoxColumn1.HeaderText = "g_C"
        Me.GCDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CDataGridViewTextBoxColumn1.DataPropertyName = "c"
        Me.CDataGridViewTextBoxColumn1.HeaderText = "c"
        Me.CDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XDataGridViewTextBoxColumn1.DataPropertyName = "X"
        Me.XDataGridViewTextBoxColumn1.HeaderText = "X"
        Me.XDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VsDataGridViewTextBoxColumn1.DataPropertyName = "vs"
        Me.VsDataGridViewTextBoxColumn1.HeaderText = "vs"
        Me.VsDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D1DataGridViewTextBoxColumn1.DataPropertyName = "d1"
        Me.D1DataGridViewTextBoxColumn1.HeaderText = "d1"
        Me.D1DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D2DataGridViewTextBoxColumn1.DataPropertyName = "d2"
        Me.D2DataGridViewTextBoxColumn1.HeaderText = "d2"
        Me.D2DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PFDataGridViewTextBoxColumn1.DataPropertyName = "PF"
        Me.PFDataGridViewTextBoxColumn1.HeaderText = "PF"
        Me.PFDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DaDataGridViewTextBoxColumn1.DataPropertyName = "da"
        Me.DaDataGridViewTextBoxColumn1.HeaderText = "da"
        Me.DaDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LOSaDataGridViewTextBoxColumn1.DataPropertyName = "LOSa"
        Me.LOSaDataGridViewTextBoxColumn1.HeaderText = "LOSa"
        Me.LOSaDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FlDataGridViewTextBoxColumn1.DataPropertyName = "fl"
        Me.FlDataGridViewTextBoxColumn1.HeaderText = "fl"
        Me.FlDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FrDataGridViewTextBoxColumn1.DataPropertyName = "fr"
        Me.FrDataGridViewTextBoxColumn1.HeaderText = "fr"
        Me.FrDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FlpDataGridViewTextBoxColumn1.DataPropertyName = "flp"
        Me.FlpDataGridViewTextBoxColumn1.HeaderText = "flp"
        Me.FlpDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FrpDataGridViewTextBoxColumn1.DataPropertyName = "frp"
        Me.FrpDataGridViewTextBoxColumn1.HeaderText = "frp"
        Me.FrpDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ArrowconfDataGridViewTextBoxColumn.DataPropertyName = "arrowconf"
        Me.ArrowconfDataGridViewTextBoxColumn.HeaderText = "arrowconf"
        Me.ArrowconfDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CodeconfaRTDataGridViewTextBoxColumn.DataPropertyName = "codeconfaRT"
        Me.CodeconfaRTDataGridViewTextBoxColumn.HeaderText = "codeconfaRT"
        Me.CodeconfaRTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GroupconfaRTDataGridViewTextBoxColumn.DataPropertyName = "groupconfaRT"
        Me.GroupconfaRTDataGridViewTextBoxColumn.HeaderText = "groupconfaRT"
        Me.GroupconfaRTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CodeconfpRTDataGridViewTextBoxColumn.DataPropertyName = "codeconfpRT"
        Me.CodeconfpRTDataGridViewTextBoxColumn.HeaderText = "codeconfpRT"
        Me.CodeconfpRTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 100
        '
        'main
        '
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.step_image_1, Me.step_image_1_h, Me.Label69, Me.step_image_2, Me.step_image_2_h, Me.Label70, Me.step_image_3, Me.step_image_3_h, Me.Label71, Me.step_image_4, Me.step_image_4_h, Me.Label72})
        Me.SplitContainer1.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataGridView_list_legs, Me.DataGridView_list_pedes, Me.DataGridView_list_without, Me.ListBox_legs, Me.TreeView2})
        Me.SplitContainer1.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel_pedes, Me.Panel_without_conflict, Me.Panel_timing, Me.Label32, Me.TextBox_name_leg, Me.Label18, Me.NumericUpDown_group, Me.Label16, Me.NumericUpDown_AT, Me.Label17, Me.ComboBox_PHF, Me.Label25, Me.NumericUpDown_lanes_all, Me.Label26, Me.NumericUpDown_lanes_l, Me.Label27, Me.NumericUpDown_lanes_r, Me.Label_leg_phase, Me.NumericUpDown_leg_phase, Me.Label42, Me.NumericUpDown_grade, Me.CheckBox_CBD, Me.Label28, Me.TextBox_Intens_l, Me.CheckBox_intens_l, Me.Button_intens_l, Me.Label29, Me.TextBox_Intens_th, Me.CheckBox_intens_th, Me.Button_intens_th, Me.Label30, Me.TextBox_Intens_r, Me.CheckBox_intens_r, Me.Button_intens_r, Me.GroupBox_group_1, Me.GroupBox_group_2, Me.GroupBox_group_3})
        Me.GroupBox_group_1.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox_group_1, Me.PictureBox_group_1, Me.Label19, Me.TextBox_Lane_width_1, Me.Label3, Me.TextBox_Pbulic_1, Me.Label4, Me.TextBox_Parking_1})
        Me.GroupBox_group_2.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox_group_2, Me.PictureBox_group_2, Me.Label2, Me.TextBox_Lane_width_2, Me.Label7, Me.TextBox_Pbulic_2, Me.Label8, Me.TextBox_Parking_2})
        Me.GroupBox_group_3.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox_group_3, Me.PictureBox_group_3, Me.Label11, Me.TextBox_Lane_width_3, Me.Label12, Me.TextBox_Pbulic_3, Me.Label13, Me.TextBox_Parking_3})
        Me.Panel_pedes.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label33, Me.TextBox_pedes_name, Me.Label36, Me.TextBox_pedes_length, Me.Label38, Me.TextBox_pedes_width, Me.Label40, Me.NumericUpDown_pedes_number_lane, Me.Label35, Me.TextBox_pedes_intens, Me.CheckBox_pedes_all_time, Me.Label37, Me.NumericUpDown_pedes_phase})
        Me.Panel_without_conflict.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox_without})
        Me.GroupBox_without.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label34, Me.TextBox_name_without, Me.Label45, Me.ListBox_without_1, Me.Label46, Me.ListBox_without_2, Me.Label59, Me.ListBox_without_2_1, Me.Label60, Me.ListBox_without_3, Me.Label61, Me.ListBox_without_3_1, Me.CheckBox_arrow})
        Me.Panel_timing.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label47, Me.TextBox_cycle_length, Me.Label48, Me.TextBox_d, Me.Label49, Me.TextBox_LOS, Me.Panel2, Me.DataGridView4})
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Светофор 2.0"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents new_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Open_ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Save_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Save_as_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents step_image_1 As System.Windows.Forms.PictureBox
    Friend WithEvents step_image_1_h As System.Windows.Forms.PictureBox
    Friend WithEvents step_image_2 As System.Windows.Forms.PictureBox
    Friend WithEvents step_image_2_h As System.Windows.Forms.PictureBox
    Friend WithEvents СправкаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ОПрограммеToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents РуководствоКПрименениюToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenulegs1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable0 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents create_leg As System.Windows.Forms.ToolStripButton
    Friend WithEvents delete_leg As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox_common_group As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_AT As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_PHF As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown_group As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_lanes_all As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_lanes_l As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown_lanes_r As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Intens_r As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Intens_th As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Intens_l As System.Windows.Forms.TextBox
    Friend WithEvents Button_intens_l As System.Windows.Forms.Button
    Friend WithEvents CheckBox_intens_l As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_intens_r As System.Windows.Forms.CheckBox
    Friend WithEvents Button_intens_r As System.Windows.Forms.Button
    Friend WithEvents CheckBox_intens_th As System.Windows.Forms.CheckBox
    Friend WithEvents Button_intens_th As System.Windows.Forms.Button
    Friend WithEvents GroupBox_group_3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Parking_3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Pbulic_3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Lane_width_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_group_3 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox_group_3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox_group_2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Parking_2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Pbulic_2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Lane_width_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_group_2 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox_group_2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox_group_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Lane_width_1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Parking_1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Pbulic_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_group_1 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox_group_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_pedes As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_pedes_length As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Create_pedes As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox_pedes_width As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_pedes_intens As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown_pedes_number_lane As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents DataColumn30 As System.Data.DataColumn
    Friend WithEvents DataColumn31 As System.Data.DataColumn
    Friend WithEvents DataColumn32 As System.Data.DataColumn
    Friend WithEvents DataColumn33 As System.Data.DataColumn
    Friend WithEvents DataColumn34 As System.Data.DataColumn
    Friend WithEvents DataColumn35 As System.Data.DataColumn
    Friend WithEvents DataColumn36 As System.Data.DataColumn
    Friend WithEvents DataColumn37 As System.Data.DataColumn
    Friend WithEvents DataColumn38 As System.Data.DataColumn
    Friend WithEvents DataColumn39 As System.Data.DataColumn
    Friend WithEvents DataColumn40 As System.Data.DataColumn
    Friend WithEvents DataColumn41 As System.Data.DataColumn
    Friend WithEvents DataColumn42 As System.Data.DataColumn
    Friend WithEvents DataColumn43 As System.Data.DataColumn
    Friend WithEvents DataColumn44 As System.Data.DataColumn
    Friend WithEvents DataColumn45 As System.Data.DataColumn
    Friend WithEvents DataColumn46 As System.Data.DataColumn
    Friend WithEvents DataColumn47 As System.Data.DataColumn
    Friend WithEvents DataColumn48 As System.Data.DataColumn
    Friend WithEvents DataColumn49 As System.Data.DataColumn
    Friend WithEvents DataColumn50 As System.Data.DataColumn
    Friend WithEvents DataColumn51 As System.Data.DataColumn
    Friend WithEvents DataColumn52 As System.Data.DataColumn
    Friend WithEvents DataColumn53 As System.Data.DataColumn
    Friend WithEvents DataColumn54 As System.Data.DataColumn
    Friend WithEvents DataColumn55 As System.Data.DataColumn
    Friend WithEvents ToolStripButton_save As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox_name_leg As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListBox_legs As System.Windows.Forms.ListBox
    Friend WithEvents TextBox_pedes_name As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents DataColumn56 As System.Data.DataColumn
    Friend WithEvents DataColumn57 As System.Data.DataColumn
    Friend WithEvents DataColumn58 As System.Data.DataColumn
    Friend WithEvents DataColumn59 As System.Data.DataColumn
    Friend WithEvents DataColumn60 As System.Data.DataColumn
    Friend WithEvents New_ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Open_ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents step_image_3 As System.Windows.Forms.PictureBox
    Friend WithEvents step_image_3_h As System.Windows.Forms.PictureBox
    Friend WithEvents step_image_4 As System.Windows.Forms.PictureBox
    Friend WithEvents step_image_4_h As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn61 As System.Data.DataColumn
    Friend WithEvents DataColumn62 As System.Data.DataColumn
    Friend WithEvents Create_without As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_without_conflict As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_without As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_distance_without_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_distance_without_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox_name_without As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ListBox_without_2 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox_main_phases_amount As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_without As System.Windows.Forms.CheckBox
    Friend WithEvents ListBox_without_1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox_without_2_1 As System.Windows.Forms.ListBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Panel_timing As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_cycle_length As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_d As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox_LOS As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn74 As System.Data.DataColumn
    Friend WithEvents DataColumn75 As System.Data.DataColumn
    Friend WithEvents DataColumn76 As System.Data.DataColumn
    Friend WithEvents DataColumn77 As System.Data.DataColumn
    Friend WithEvents DataColumn78 As System.Data.DataColumn
    Friend WithEvents DataColumn79 As System.Data.DataColumn
    Friend WithEvents DataColumn80 As System.Data.DataColumn
    Friend WithEvents DataColumn81 As System.Data.DataColumn
    Friend WithEvents DataColumn82 As System.Data.DataColumn
    Friend WithEvents DataColumn83 As System.Data.DataColumn
    Friend WithEvents DataColumn84 As System.Data.DataColumn
    Friend WithEvents DataColumn86 As System.Data.DataColumn
    Friend WithEvents DataColumn63 As System.Data.DataColumn
    Friend WithEvents DataColumn64 As System.Data.DataColumn
    Friend WithEvents DataColumn65 As System.Data.DataColumn
    Friend WithEvents DataColumn66 As System.Data.DataColumn
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_pedes_phase As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox_pedes_all_time As System.Windows.Forms.CheckBox
    Friend WithEvents DataColumn67 As System.Data.DataColumn
    Friend WithEvents DataColumn68 As System.Data.DataColumn
    Friend WithEvents DataColumn69 As System.Data.DataColumn
    Friend WithEvents DataColumn70 As System.Data.DataColumn
    Friend WithEvents DataColumn71 As System.Data.DataColumn
    Friend WithEvents DataColumn72 As System.Data.DataColumn
    Friend WithEvents DataColumn73 As System.Data.DataColumn
    Friend WithEvents NameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelayDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOSDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataTable4 As System.Data.DataTable
    Friend WithEvents DataTable5 As System.Data.DataTable
    Friend WithEvents DataColumn85 As System.Data.DataColumn
    Friend WithEvents DataColumn87 As System.Data.DataColumn
    Friend WithEvents DataColumn88 As System.Data.DataColumn
    Friend WithEvents DataColumn89 As System.Data.DataColumn
    Friend WithEvents DataColumn90 As System.Data.DataColumn
    Friend WithEvents DataColumn91 As System.Data.DataColumn
    Friend WithEvents DataColumn92 As System.Data.DataColumn
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_grade As System.Windows.Forms.NumericUpDown
    Friend WithEvents DataColumn93 As System.Data.DataColumn
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_leg_phase As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_leg_phase As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_CBD As System.Windows.Forms.CheckBox
    Friend WithEvents DataColumn94 As System.Data.DataColumn
    Friend WithEvents DataColumn95 As System.Data.DataColumn
    Friend WithEvents DataColumn96 As System.Data.DataColumn
    Friend WithEvents DataColumn97 As System.Data.DataColumn
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LOS_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataColumn98 As System.Data.DataColumn
    Friend WithEvents DataColumn99 As System.Data.DataColumn
    Friend WithEvents DataColumn100 As System.Data.DataColumn
    Friend WithEvents DataColumn101 As System.Data.DataColumn
    Friend WithEvents DataColumn102 As System.Data.DataColumn
    Friend WithEvents DataColumn103 As System.Data.DataColumn
    Friend WithEvents DataColumn104 As System.Data.DataColumn
    Friend WithEvents DataColumn105 As System.Data.DataColumn
    Friend WithEvents DataColumn106 As System.Data.DataColumn
    Friend WithEvents DataColumn107 As System.Data.DataColumn
    Friend WithEvents DataColumn108 As System.Data.DataColumn
    Friend WithEvents DataColumn109 As System.Data.DataColumn
    Friend WithEvents DataColumn110 As System.Data.DataColumn
    Friend WithEvents Menu_oebserv_T As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Menu_T_60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_T_45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_T_30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_T_15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_T_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView2 As System.Windows.Forms.TreeView
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataColumn111 As System.Data.DataColumn
    Friend WithEvents DataColumn112 As System.Data.DataColumn
    Friend WithEvents DataColumn113 As System.Data.DataColumn
    Friend WithEvents DataColumn114 As System.Data.DataColumn
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents ListBox_without_3_1 As System.Windows.Forms.ListBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents ListBox_without_3 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_arrow As System.Windows.Forms.CheckBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents DataColumn115 As System.Data.DataColumn
    Friend WithEvents DataColumn116 As System.Data.DataColumn
    Friend WithEvents DataColumn117 As System.Data.DataColumn
    Friend WithEvents DataColumn118 As System.Data.DataColumn
    Friend WithEvents DataColumn119 As System.Data.DataColumn
    Friend WithEvents DataColumn120 As System.Data.DataColumn
    Friend WithEvents DataColumn121 As System.Data.DataColumn
    Friend WithEvents DataColumn122 As System.Data.DataColumn
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_minus_g As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_plus_g As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_lrft_all As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_right_all As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboBox_step As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Phases_allocation As System.Windows.Forms.ToolStripButton
    Friend WithEvents ЭлементыПерекресткаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents РежимРегулированияToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents НовыйПодходКПерекресткуToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents НовыйПодходКПерекресткуToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ОпределитьКонфликтныеПотокиToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents СохранитьЭлементToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents УдалитьЭлементToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents УменьшениеЗеленогоВремениНа1СToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents УвеличениеЗеленогоВремениНа1СToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СместитьВлевоНа1СToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СместитьВправоНа1СToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ОценкаУровняToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents РаспределениеЗеленогоВремениПоФазамToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents РасчетЗадержекИОценкаУровняОбслуживанияLOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents names As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents groups As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents laness As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PFs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ges As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents d1s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents d2s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOSs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataColumn123 As System.Data.DataColumn
    Friend WithEvents DataColumn124 As System.Data.DataColumn
    Friend WithEvents DataColumn125 As System.Data.DataColumn
    Friend WithEvents DataColumn126 As System.Data.DataColumn
    Friend WithEvents DataColumn127 As System.Data.DataColumn
    Friend WithEvents DataColumn128 As System.Data.DataColumn
    Friend WithEvents DataColumn129 As System.Data.DataColumn
    Friend WithEvents DataColumn130 As System.Data.DataColumn
    Friend WithEvents DataColumn131 As System.Data.DataColumn
    Friend WithEvents DataColumn132 As System.Data.DataColumn
    Friend WithEvents DataColumn133 As System.Data.DataColumn
    Friend WithEvents DataColumn134 As System.Data.DataColumn
    Friend WithEvents DataColumn135 As System.Data.DataColumn
    Friend WithEvents DataColumn136 As System.Data.DataColumn
    Friend WithEvents DataColumn137 As System.Data.DataColumn
    Friend WithEvents DataColumn138 As System.Data.DataColumn
    Friend WithEvents DataColumn139 As System.Data.DataColumn
    Friend WithEvents DataColumn140 As System.Data.DataColumn
    Friend WithEvents DataColumn141 As System.Data.DataColumn
    Friend WithEvents DataColumn142 As System.Data.DataColumn
    Friend WithEvents DataColumn143 As System.Data.DataColumn
    Friend WithEvents DataColumn144 As System.Data.DataColumn
    Friend WithEvents DataColumn145 As System.Data.DataColumn
    Friend WithEvents DataColumn146 As System.Data.DataColumn
    Friend WithEvents DataColumn147 As System.Data.DataColumn
    Friend WithEvents DataColumn148 As System.Data.DataColumn
    Friend WithEvents DataColumn149 As System.Data.DataColumn
    Friend WithEvents DataColumn150 As System.Data.DataColumn
    Friend WithEvents DataColumn151 As System.Data.DataColumn
    Friend WithEvents DataColumn152 As System.Data.DataColumn
    Friend WithEvents DataColumn153 As System.Data.DataColumn
    Friend WithEvents DataColumn154 As System.Data.DataColumn
    Friend WithEvents DataColumn155 As System.Data.DataColumn
    Friend WithEvents DataColumn156 As System.Data.DataColumn
    Friend WithEvents DataColumn157 As System.Data.DataColumn
    Friend WithEvents DataColumn158 As System.Data.DataColumn
    Friend WithEvents DataColumn159 As System.Data.DataColumn
    Friend WithEvents DataColumn160 As System.Data.DataColumn
    Friend WithEvents DataColumn161 As System.Data.DataColumn
    Friend WithEvents DataColumn162 As System.Data.DataColumn
    Friend WithEvents DataColumn163 As System.Data.DataColumn
    Friend WithEvents DataColumn164 As System.Data.DataColumn
    Friend WithEvents DataColumn165 As System.Data.DataColumn
    Friend WithEvents DataColumn166 As System.Data.DataColumn
    Friend WithEvents DataColumn167 As System.Data.DataColumn
    Friend WithEvents DataColumn168 As System.Data.DataColumn
    Friend WithEvents DataColumn169 As System.Data.DataColumn
    Friend WithEvents DataColumn170 As System.Data.DataColumn
    Friend WithEvents DataColumn171 As System.Data.DataColumn
    Friend WithEvents DataColumn172 As System.Data.DataColumn
    Friend WithEvents DataColumn173 As System.Data.DataColumn
    Friend WithEvents DataColumn174 As System.Data.DataColumn
    Friend WithEvents DataColumn175 As System.Data.DataColumn
    Friend WithEvents DataColumn176 As System.Data.DataColumn
    Friend WithEvents DataColumn177 As System.Data.DataColumn
    Friend WithEvents DataColumn178 As System.Data.DataColumn
    Friend WithEvents DataColumn179 As System.Data.DataColumn
    Friend WithEvents DataColumn180 As System.Data.DataColumn
    Friend WithEvents DataColumn181 As System.Data.DataColumn
    Friend WithEvents DataColumn182 As System.Data.DataColumn
    Friend WithEvents DataColumn183 As System.Data.DataColumn
    Friend WithEvents DataColumn184 As System.Data.DataColumn
    Friend WithEvents DataColumn185 As System.Data.DataColumn
    Friend WithEvents DataColumn186 As System.Data.DataColumn
    Friend WithEvents DataColumn187 As System.Data.DataColumn
    Friend WithEvents DataColumn188 As System.Data.DataColumn
    Friend WithEvents DataColumn189 As System.Data.DataColumn
    Friend WithEvents DataColumn190 As System.Data.DataColumn
    Friend WithEvents DataColumn191 As System.Data.DataColumn
    Friend WithEvents DataColumn192 As System.Data.DataColumn
    Friend WithEvents DataColumn193 As System.Data.DataColumn
    Friend WithEvents DataColumn194 As System.Data.DataColumn
    Friend WithEvents DataColumn195 As System.Data.DataColumn
    Friend WithEvents DataColumn196 As System.Data.DataColumn
    Friend WithEvents DataColumn197 As System.Data.DataColumn
    Friend WithEvents DataColumn198 As System.Data.DataColumn
    Friend WithEvents DataColumn199 As System.Data.DataColumn
    Friend WithEvents DataColumn200 As System.Data.DataColumn
    Friend WithEvents DataColumn201 As System.Data.DataColumn
    Friend WithEvents DataColumn202 As System.Data.DataColumn
    Friend WithEvents DataColumn203 As System.Data.DataColumn
    Friend WithEvents DataColumn204 As System.Data.DataColumn
    Friend WithEvents DataColumn205 As System.Data.DataColumn
    Friend WithEvents DataColumn206 As System.Data.DataColumn
    Friend WithEvents DataColumn207 As System.Data.DataColumn
    Friend WithEvents DataColumn208 As System.Data.DataColumn
    Friend WithEvents DataColumn209 As System.Data.DataColumn
    Friend WithEvents DataColumn210 As System.Data.DataColumn
    Friend WithEvents DataColumn211 As System.Data.DataColumn
    Friend WithEvents DataColumn212 As System.Data.DataColumn
    Friend WithEvents DataColumn213 As System.Data.DataColumn
    Friend WithEvents DataColumn214 As System.Data.DataColumn
    Friend WithEvents DataColumn215 As System.Data.DataColumn
    Friend WithEvents DataColumn216 As System.Data.DataColumn
    Friend WithEvents DataTable6 As System.Data.DataTable
    Friend WithEvents DataColumn217 As System.Data.DataColumn
    Friend WithEvents DataColumn218 As System.Data.DataColumn
    Friend WithEvents DataColumn219 As System.Data.DataColumn
    Friend WithEvents DataColumn220 As System.Data.DataColumn
    Friend WithEvents DataColumn221 As System.Data.DataColumn
    Friend WithEvents DataColumn222 As System.Data.DataColumn
    Friend WithEvents DataColumn223 As System.Data.DataColumn
    Friend WithEvents DataColumn224 As System.Data.DataColumn
    Friend WithEvents DataColumn225 As System.Data.DataColumn
    Friend WithEvents DataColumn226 As System.Data.DataColumn
    Friend WithEvents DataColumn227 As System.Data.DataColumn
    Friend WithEvents DataColumn228 As System.Data.DataColumn
    Friend WithEvents DataColumn229 As System.Data.DataColumn
    Friend WithEvents DataColumn230 As System.Data.DataColumn
    Friend WithEvents DataColumn231 As System.Data.DataColumn
    Friend WithEvents DataColumn232 As System.Data.DataColumn
    Friend WithEvents DataColumn233 As System.Data.DataColumn
    Friend WithEvents DataColumn234 As System.Data.DataColumn
    Friend WithEvents DataColumn235 As System.Data.DataColumn
    Friend WithEvents DataColumn236 As System.Data.DataColumn
    Friend WithEvents DataColumn237 As System.Data.DataColumn
    Friend WithEvents DataColumn238 As System.Data.DataColumn
    Friend WithEvents DataColumn239 As System.Data.DataColumn
    Friend WithEvents DataColumn240 As System.Data.DataColumn
    Friend WithEvents DataColumn241 As System.Data.DataColumn
    Friend WithEvents DataColumn242 As System.Data.DataColumn
    Friend WithEvents DataColumn243 As System.Data.DataColumn
    Friend WithEvents DataColumn244 As System.Data.DataColumn
    Friend WithEvents DataColumn245 As System.Data.DataColumn
    Friend WithEvents DataColumn246 As System.Data.DataColumn
    Friend WithEvents DataColumn247 As System.Data.DataColumn
    Friend WithEvents DataColumn248 As System.Data.DataColumn
    Friend WithEvents DataColumn249 As System.Data.DataColumn
    Friend WithEvents DataColumn250 As System.Data.DataColumn
    Friend WithEvents DataColumn251 As System.Data.DataColumn
    Friend WithEvents DataColumn252 As System.Data.DataColumn
    Friend WithEvents DataColumn253 As System.Data.DataColumn
    Friend WithEvents DataColumn254 As System.Data.DataColumn
    Friend WithEvents DataColumn255 As System.Data.DataColumn
    Friend WithEvents DataColumn256 As System.Data.DataColumn
    Friend WithEvents DataColumn257 As System.Data.DataColumn
    Friend WithEvents DataColumn258 As System.Data.DataColumn
    Friend WithEvents DataColumn259 As System.Data.DataColumn
    Friend WithEvents DataColumn260 As System.Data.DataColumn
    Friend WithEvents DataColumn261 As System.Data.DataColumn
    Friend WithEvents DataColumn262 As System.Data.DataColumn
    Friend WithEvents DataColumn263 As System.Data.DataColumn
    Friend WithEvents DataColumn264 As System.Data.DataColumn
    Friend WithEvents DataColumn265 As System.Data.DataColumn
    Friend WithEvents CountDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LanesDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PFDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ATDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FwDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FgDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FpDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FbbDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FluDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FrDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlpDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FrpDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GCDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelayDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOSDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOSaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton_export As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents REnd2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gend2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Yellow2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents CountDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelayDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOSDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GendDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REndDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YellowDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gend2DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REnd2DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Yellow2DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodeconfaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupconfaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodeconfpDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LanesDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents THDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FwDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FgDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FpDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FbbDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FluDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ATDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GeDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GCDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VsDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D1DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D2DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PFDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOSaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FrDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlpDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FrpDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArrowconfDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodeconfaRTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupconfaRTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodeconfpRTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SolutionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripComboBox_Lost_time As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView_list_legs As System.Windows.Forms.DataGridView
    Friend WithEvents name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents name3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView_list_without As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_list_pedes As System.Windows.Forms.DataGridView
    Friend WithEvents NameDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CountDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CountDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataTable7 As System.Data.DataTable
    Friend WithEvents DataColumn266 As System.Data.DataColumn
    Friend WithEvents DataColumn267 As System.Data.DataColumn
    Friend WithEvents DataColumn268 As System.Data.DataColumn
    Friend WithEvents DataColumn269 As System.Data.DataColumn
    Friend WithEvents DataColumn270 As System.Data.DataColumn
    Friend WithEvents DataColumn271 As System.Data.DataColumn
    Friend WithEvents DataColumn272 As System.Data.DataColumn
    Friend WithEvents DataColumn273 As System.Data.DataColumn
    Friend WithEvents DataColumn274 As System.Data.DataColumn
    Friend WithEvents DataColumn275 As System.Data.DataColumn
    Friend WithEvents DataColumn276 As System.Data.DataColumn
    Friend WithEvents DataColumn277 As System.Data.DataColumn
    Friend WithEvents DataColumn278 As System.Data.DataColumn
    Friend WithEvents DataColumn279 As System.Data.DataColumn
    Friend WithEvents DataColumn280 As System.Data.DataColumn
    Friend WithEvents DataColumn281 As System.Data.DataColumn
    Friend WithEvents DataColumn282 As System.Data.DataColumn
    Friend WithEvents DataColumn283 As System.Data.DataColumn
    Friend WithEvents DataColumn284 As System.Data.DataColumn
    Friend WithEvents DataColumn285 As System.Data.DataColumn
    Friend WithEvents DataColumn286 As System.Data.DataColumn
    Friend WithEvents DataColumn287 As System.Data.DataColumn
    Friend WithEvents DataColumn288 As System.Data.DataColumn
    Friend WithEvents DataColumn289 As System.Data.DataColumn
    Friend WithEvents DataColumn290 As System.Data.DataColumn
    Friend WithEvents DataColumn291 As System.Data.DataColumn
    Friend WithEvents DataColumn292 As System.Data.DataColumn
    Friend WithEvents DataColumn293 As System.Data.DataColumn
    Friend WithEvents DataColumn294 As System.Data.DataColumn
    Friend WithEvents DataColumn295 As System.Data.DataColumn
    Friend WithEvents DataColumn296 As System.Data.DataColumn
    Friend WithEvents DataColumn297 As System.Data.DataColumn
    Friend WithEvents DataColumn298 As System.Data.DataColumn
    Friend WithEvents DataColumn299 As System.Data.DataColumn
    Friend WithEvents DataColumn300 As System.Data.DataColumn
    Friend WithEvents DataColumn301 As System.Data.DataColumn
    Friend WithEvents DataColumn302 As System.Data.DataColumn
    Friend WithEvents DataColumn303 As System.Data.DataColumn
    Friend WithEvents DataColumn304 As System.Data.DataColumn
    Friend WithEvents DataColumn305 As System.Data.DataColumn
    Friend WithEvents DataColumn306 As System.Data.DataColumn
    Friend WithEvents DataColumn307 As System.Data.DataColumn
    Friend WithEvents DataColumn308 As System.Data.DataColumn
    Friend WithEvents DataColumn309 As System.Data.DataColumn
    Friend WithEvents DataColumn310 As System.Data.DataColumn
    Friend WithEvents DataColumn311 As System.Data.DataColumn
    Friend WithEvents DataColumn312 As System.Data.DataColumn
    Friend WithEvents DataColumn313 As System.Data.DataColumn
    Friend WithEvents DataColumn314 As System.Data.DataColumn
    Friend WithEvents DataColumn315 As System.Data.DataColumn
    Friend WithEvents DataColumn316 As System.Data.DataColumn
    Friend WithEvents DataColumn317 As System.Data.DataColumn
    Friend WithEvents DataColumn318 As System.Data.DataColumn
    Friend WithEvents DataColumn319 As System.Data.DataColumn
    Friend WithEvents DataColumn320 As System.Data.DataColumn
    Friend WithEvents DataColumn321 As System.Data.DataColumn
    Friend WithEvents Column2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Strip1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Strip2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Strip3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Strip4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Private lbl As System.Windows.Forms.Label
End Class
