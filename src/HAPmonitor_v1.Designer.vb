Partial Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.Timer_getTemp = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label_setSV_result = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer_prog_run = New System.Windows.Forms.Timer(Me.components)
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label_time = New System.Windows.Forms.Label()
        Me.Timer_chart = New System.Windows.Forms.Timer(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer_geterr = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button_savefile = New System.Windows.Forms.Button()
        Me.Button_clr_chart = New System.Windows.Forms.Button()
        Me.Label_time_elapsed = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox_interval = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_start_log = New System.Windows.Forms.Button()
        Me.Chart_temp = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button_save_para = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button_total = New System.Windows.Forms.Button()
        Me.RichTextBox_totaltime = New System.Windows.Forms.RichTextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button_blind_rese = New System.Windows.Forms.Button()
        Me.Button_rese = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TextBox_AT1_off = New System.Windows.Forms.TextBox()
        Me.Button_ATOFF = New System.Windows.Forms.Button()
        Me.Button_ATON = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Button_ATSET = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TextBox_AT3 = New System.Windows.Forms.TextBox()
        Me.TextBox_AT2 = New System.Windows.Forms.TextBox()
        Me.TextBox_AT1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button_ATallOFF = New System.Windows.Forms.Button()
        Me.Button_ATallON = New System.Windows.Forms.Button()
        Me.Button_AT3SET = New System.Windows.Forms.Button()
        Me.Button_AT3OFF = New System.Windows.Forms.Button()
        Me.Button_AT3ON = New System.Windows.Forms.Button()
        Me.Button_AT2SET = New System.Windows.Forms.Button()
        Me.Button_AT2OFF = New System.Windows.Forms.Button()
        Me.Button_AT2ON = New System.Windows.Forms.Button()
        Me.Button_AT1SET = New System.Windows.Forms.Button()
        Me.Button_AT1OFF = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Button_AT1ON = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label_pro_SV = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.CheckBox_re_pro = New System.Windows.Forms.CheckBox()
        Me.Label_re_pro = New System.Windows.Forms.Label()
        Me.CheckBox_MV_prog = New System.Windows.Forms.CheckBox()
        Me.Label_output_prog = New System.Windows.Forms.Label()
        Me.CheckBox_step_m = New System.Windows.Forms.CheckBox()
        Me.CheckBox_step_n = New System.Windows.Forms.CheckBox()
        Me.CheckBox_pro_con = New System.Windows.Forms.CheckBox()
        Me.CheckBox_opMode_prog = New System.Windows.Forms.CheckBox()
        Me.Label_step_m = New System.Windows.Forms.Label()
        Me.Label_step_n = New System.Windows.Forms.Label()
        Me.Label_pro_con = New System.Windows.Forms.Label()
        Me.Label_opMode_prog = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Button_stopAll_prog = New System.Windows.Forms.Button()
        Me.Button_hotair_prog = New System.Windows.Forms.Button()
        Me.Button_blower_prog = New System.Windows.Forms.Button()
        Me.Button_run_prog = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_isel_prog = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox_ALPV_prog = New System.Windows.Forms.CheckBox()
        Me.Label_measureTemp_ALPV_prog = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label_ISEL_prog = New System.Windows.Forms.Label()
        Me.Label_measureTemp_prog = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabControl_parameter_prg = New System.Windows.Forms.TabControl()
        Me.TabPage_opdisp_prg = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Button_read_all_prg = New System.Windows.Forms.Button()
        Me.Button_write_opdisp_prg = New System.Windows.Forms.Button()
        Me.Button_read_opdisp_prg = New System.Windows.Forms.Button()
        Me.DataGridView_opdisp_prg = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_SETP = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.DataGridView_SETP = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_SETP = New System.Windows.Forms.Button()
        Me.Button_read_SETP = New System.Windows.Forms.Button()
        Me.TabPage_STP0 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.DataGridView_STP0 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP0 = New System.Windows.Forms.Button()
        Me.Button_read_STP0 = New System.Windows.Forms.Button()
        Me.TabPage_STP1 = New System.Windows.Forms.TabPage()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.DataGridView_STP1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP1 = New System.Windows.Forms.Button()
        Me.Button_read_STP1 = New System.Windows.Forms.Button()
        Me.TabPage_STP2 = New System.Windows.Forms.TabPage()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DataGridView_STP2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn68 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn69 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn70 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn71 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP2 = New System.Windows.Forms.Button()
        Me.Button_read_STP2 = New System.Windows.Forms.Button()
        Me.TabPage_STP3 = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.DataGridView_STP3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn74 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn75 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn76 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn77 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn78 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP3 = New System.Windows.Forms.Button()
        Me.Button_read_STP3 = New System.Windows.Forms.Button()
        Me.TabPage_STP4 = New System.Windows.Forms.TabPage()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.DataGridView_STP4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn81 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn82 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn83 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn84 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn85 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP4 = New System.Windows.Forms.Button()
        Me.Button_read_STP4 = New System.Windows.Forms.Button()
        Me.TabPage_STP5 = New System.Windows.Forms.TabPage()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.DataGridView_STP5 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn88 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn89 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn90 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn91 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn92 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP5 = New System.Windows.Forms.Button()
        Me.Button_read_STP5 = New System.Windows.Forms.Button()
        Me.TabPage_STP6 = New System.Windows.Forms.TabPage()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.DataGridView_STP6 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn95 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn96 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn97 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn98 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn99 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP6 = New System.Windows.Forms.Button()
        Me.Button_read_STP6 = New System.Windows.Forms.Button()
        Me.TabPage_STP7 = New System.Windows.Forms.TabPage()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.DataGridView_STP7 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn102 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn103 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn104 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn105 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn106 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP7 = New System.Windows.Forms.Button()
        Me.Button_read_STP7 = New System.Windows.Forms.Button()
        Me.TabPage_STP8 = New System.Windows.Forms.TabPage()
        Me.Label_total_rese_on = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.DataGridView_STP8 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn109 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn110 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn111 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn112 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn113 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_STP8 = New System.Windows.Forms.Button()
        Me.Button_read_STP8 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Button_stopAll = New System.Windows.Forms.Button()
        Me.Button_hotair = New System.Windows.Forms.Button()
        Me.Button_blower = New System.Windows.Forms.Button()
        Me.Button_stopTimer = New System.Windows.Forms.Button()
        Me.Button_startTimer = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox_tM = New System.Windows.Forms.TextBox()
        Me.TextBox_Fr = New System.Windows.Forms.TextBox()
        Me.TextBox_SV = New System.Windows.Forms.TextBox()
        Me.Label_tm = New System.Windows.Forms.Label()
        Me.Label_Fr = New System.Windows.Forms.Label()
        Me.Label_SV = New System.Windows.Forms.Label()
        Me.Button_tM = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Button_Fr = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button_SV = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_tm_m = New System.Windows.Forms.CheckBox()
        Me.CheckBox_tmcon = New System.Windows.Forms.CheckBox()
        Me.CheckBox_MV = New System.Windows.Forms.CheckBox()
        Me.CheckBox_con = New System.Windows.Forms.CheckBox()
        Me.Label_tm_m = New System.Windows.Forms.Label()
        Me.Label_tmMode = New System.Windows.Forms.Label()
        Me.Label_output = New System.Windows.Forms.Label()
        Me.Label_opMode = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_isel = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.CheckBox_ALPV = New System.Windows.Forms.CheckBox()
        Me.Label_measureTemp_ALPV = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label_ISEL = New System.Windows.Forms.Label()
        Me.Label_measureTemp = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl_parameter = New System.Windows.Forms.TabControl()
        Me.TabPage_opdisp = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button_read_all = New System.Windows.Forms.Button()
        Me.Button_write_opdisp = New System.Windows.Forms.Button()
        Me.Button_read_opdisp = New System.Windows.Forms.Button()
        Me.DataGridView_opdisp = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_SET1 = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DataGridView_SET1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_SET1 = New System.Windows.Forms.Button()
        Me.Button_read_SET1 = New System.Windows.Forms.Button()
        Me.TabPage_SET2 = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.DataGridView_SET2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_SET2 = New System.Windows.Forms.Button()
        Me.Button_read_SET2 = New System.Windows.Forms.Button()
        Me.TabPage_SET3 = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.DataGridView_SET3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_SET3 = New System.Windows.Forms.Button()
        Me.Button_read_SET3 = New System.Windows.Forms.Button()
        Me.TabPage_SET4 = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DataGridView_SET4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_SET4 = New System.Windows.Forms.Button()
        Me.Button_read_SET4 = New System.Windows.Forms.Button()
        Me.TabPage_SET5 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DataGridView_SET5 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_write_SET5 = New System.Windows.Forms.Button()
        Me.Button_read_SET5 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Button_title = New System.Windows.Forms.Button()
        Me.TextBox_title = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_serial_stat = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button_port_update = New System.Windows.Forms.Button()
        Me.Label_EMS_off = New System.Windows.Forms.Label()
        Me.Label_EMS_on = New System.Windows.Forms.Label()
        Me.ComboBox_comport = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown_slaveAdr = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_COMconnect = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox_COMports = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown_ReadTimeout = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ComboBox_StopBits = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox_Parity = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox_DataBits = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBox_BaudRate = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.SaveFileDialog_para = New System.Windows.Forms.SaveFileDialog()
        Me.Timer_getTemp_prog = New System.Windows.Forms.Timer(Me.components)
        Me.Button_EMS = New System.Windows.Forms.Button()
        Me.Button_re = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Timer_log = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label_er_an2 = New System.Windows.Forms.Label()
        Me.Label_er_an = New System.Windows.Forms.Label()
        Me.Label_er7 = New System.Windows.Forms.Label()
        Me.Label_er6 = New System.Windows.Forms.Label()
        Me.Label_er5 = New System.Windows.Forms.Label()
        Me.Label_er4 = New System.Windows.Forms.Label()
        Me.Label_er3 = New System.Windows.Forms.Label()
        Me.Label_er2 = New System.Windows.Forms.Label()
        Me.Label_er1 = New System.Windows.Forms.Label()
        Me.Label_er0 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.PictureBox_startup = New System.Windows.Forms.PictureBox()
        Me.PictureBox_logo = New System.Windows.Forms.PictureBox()
        Me.TabPage6.SuspendLayout()
        CType(Me.Chart_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabControl_parameter_prg.SuspendLayout()
        Me.TabPage_opdisp_prg.SuspendLayout()
        CType(Me.DataGridView_opdisp_prg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_SETP.SuspendLayout()
        CType(Me.DataGridView_SETP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP0.SuspendLayout()
        CType(Me.DataGridView_STP0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP1.SuspendLayout()
        CType(Me.DataGridView_STP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP2.SuspendLayout()
        CType(Me.DataGridView_STP2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP3.SuspendLayout()
        CType(Me.DataGridView_STP3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP4.SuspendLayout()
        CType(Me.DataGridView_STP4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP5.SuspendLayout()
        CType(Me.DataGridView_STP5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP6.SuspendLayout()
        CType(Me.DataGridView_STP6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP7.SuspendLayout()
        CType(Me.DataGridView_STP7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_STP8.SuspendLayout()
        CType(Me.DataGridView_STP8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl_parameter.SuspendLayout()
        Me.TabPage_opdisp.SuspendLayout()
        CType(Me.DataGridView_opdisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_SET1.SuspendLayout()
        CType(Me.DataGridView_SET1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_SET2.SuspendLayout()
        CType(Me.DataGridView_SET2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_SET3.SuspendLayout()
        CType(Me.DataGridView_SET3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_SET4.SuspendLayout()
        CType(Me.DataGridView_SET4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_SET5.SuspendLayout()
        CType(Me.DataGridView_SET5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.NumericUpDown_slaveAdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ReadTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.PictureBox_startup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_setSV_result
        '
        Me.Label_setSV_result.Location = New System.Drawing.Point(874, 607)
        Me.Label_setSV_result.Name = "Label_setSV_result"
        Me.Label_setSV_result.Size = New System.Drawing.Size(32, 20)
        Me.Label_setSV_result.TabIndex = 17
        Me.Label_setSV_result.Text = "応答"
        Me.Label_setSV_result.Visible = False
        '
        'Timer_prog_run
        '
        Me.Timer_prog_run.Interval = 500
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(16, 527)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(854, 123)
        Me.RichTextBox1.TabIndex = 41
        Me.RichTextBox1.Text = ""
        '
        'Label_time
        '
        Me.Label_time.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_time.Location = New System.Drawing.Point(920, 607)
        Me.Label_time.Name = "Label_time"
        Me.Label_time.Size = New System.Drawing.Size(148, 20)
        Me.Label_time.TabIndex = 44
        Me.Label_time.Text = "_"
        Me.Label_time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer_chart
        '
        Me.Timer_chart.Interval = 10000
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(967, 533)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 28)
        Me.Button2.TabIndex = 61
        Me.Button2.Text = "エラー情報削除"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Timer_geterr
        '
        Me.Timer_geterr.Interval = 300
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Button1)
        Me.TabPage6.Controls.Add(Me.Button_savefile)
        Me.TabPage6.Controls.Add(Me.Button_clr_chart)
        Me.TabPage6.Controls.Add(Me.Label_time_elapsed)
        Me.TabPage6.Controls.Add(Me.Label7)
        Me.TabPage6.Controls.Add(Me.ComboBox_interval)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.Button_start_log)
        Me.TabPage6.Controls.Add(Me.Chart_temp)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(850, 485)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "トレンド"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(724, 389)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "記録停止"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button_savefile
        '
        Me.Button_savefile.Location = New System.Drawing.Point(727, 63)
        Me.Button_savefile.Name = "Button_savefile"
        Me.Button_savefile.Size = New System.Drawing.Size(75, 23)
        Me.Button_savefile.TabIndex = 59
        Me.Button_savefile.Text = "保存"
        Me.Button_savefile.UseVisualStyleBackColor = True
        '
        'Button_clr_chart
        '
        Me.Button_clr_chart.Location = New System.Drawing.Point(727, 92)
        Me.Button_clr_chart.Name = "Button_clr_chart"
        Me.Button_clr_chart.Size = New System.Drawing.Size(75, 23)
        Me.Button_clr_chart.TabIndex = 58
        Me.Button_clr_chart.Text = "クリア"
        Me.Button_clr_chart.UseVisualStyleBackColor = True
        '
        'Label_time_elapsed
        '
        Me.Label_time_elapsed.AutoSize = True
        Me.Label_time_elapsed.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_time_elapsed.Location = New System.Drawing.Point(793, 128)
        Me.Label_time_elapsed.Name = "Label_time_elapsed"
        Me.Label_time_elapsed.Size = New System.Drawing.Size(12, 12)
        Me.Label_time_elapsed.TabIndex = 57
        Me.Label_time_elapsed.Text = "-"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(734, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "経過時間"
        '
        'ComboBox_interval
        '
        Me.ComboBox_interval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_interval.FormattingEnabled = True
        Me.ComboBox_interval.Items.AddRange(New Object() {"1s", "2s", "5s", "10s", "30s", "1m", "5m"})
        Me.ComboBox_interval.Location = New System.Drawing.Point(743, 279)
        Me.ComboBox_interval.Name = "ComboBox_interval"
        Me.ComboBox_interval.Size = New System.Drawing.Size(59, 20)
        Me.ComboBox_interval.TabIndex = 55
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(682, 282)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 12)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "記録間隔:"
        '
        'Button_start_log
        '
        Me.Button_start_log.Location = New System.Drawing.Point(724, 342)
        Me.Button_start_log.Name = "Button_start_log"
        Me.Button_start_log.Size = New System.Drawing.Size(75, 23)
        Me.Button_start_log.TabIndex = 51
        Me.Button_start_log.Text = "記録開始"
        Me.Button_start_log.UseVisualStyleBackColor = True
        '
        'Chart_temp
        '
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.Gray
        ChartArea1.AxisX.Title = "時間[s]"
        ChartArea1.AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea1.AxisX2.MajorGrid.LineColor = System.Drawing.Color.DarkRed
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.MinorGrid.LineColor = System.Drawing.Color.Gray
        ChartArea1.AxisY.Title = "温度[℃]"
        ChartArea1.AxisY.TitleAlignment = System.Drawing.StringAlignment.Far
        ChartArea1.Name = "ChartArea1"
        Me.Chart_temp.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.Chart_temp.Legends.Add(Legend1)
        Me.Chart_temp.Location = New System.Drawing.Point(54, 53)
        Me.Chart_temp.Name = "Chart_temp"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart_temp.Series.Add(Series1)
        Me.Chart_temp.Size = New System.Drawing.Size(622, 403)
        Me.Chart_temp.TabIndex = 36
        Me.Chart_temp.Text = "Chart_temp"
        Title1.Name = "Title1"
        Title1.Text = "HAPテスト"
        Me.Chart_temp.Titles.Add(Title1)
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.TextBox2)
        Me.TabPage9.Controls.Add(Me.Label18)
        Me.TabPage9.Controls.Add(Me.Button5)
        Me.TabPage9.Controls.Add(Me.Button4)
        Me.TabPage9.Controls.Add(Me.Button3)
        Me.TabPage9.Controls.Add(Me.Button_save_para)
        Me.TabPage9.Controls.Add(Me.GroupBox6)
        Me.TabPage9.Controls.Add(Me.GroupBox5)
        Me.TabPage9.Controls.Add(Me.TabControl2)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(850, 485)
        Me.TabPage9.TabIndex = 5
        Me.TabPage9.Text = "その他"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.AllowDrop = True
        Me.TextBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.HideSelection = False
        Me.TextBox2.Location = New System.Drawing.Point(507, 197)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(313, 269)
        Me.TextBox2.TabIndex = 124
        Me.TextBox2.Text = "…"
        Me.TextBox2.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(405, 361)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 22)
        Me.Label18.TabIndex = 123
        Me.Label18.Text = "積算時間" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "初期化"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label18.Visible = False
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(399, 419)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(71, 24)
        Me.Button5.TabIndex = 99
        Me.Button5.Text = "熱風時間"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(399, 449)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 24)
        Me.Button4.TabIndex = 98
        Me.Button4.Text = "ヒーター通電"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(399, 389)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 24)
        Me.Button3.TabIndex = 97
        Me.Button3.Text = "送風時間"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button_save_para
        '
        Me.Button_save_para.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_save_para.Location = New System.Drawing.Point(630, 9)
        Me.Button_save_para.Name = "Button_save_para"
        Me.Button_save_para.Size = New System.Drawing.Size(107, 17)
        Me.Button_save_para.TabIndex = 96
        Me.Button_save_para.Text = "パラメータ保存"
        Me.Button_save_para.UseVisualStyleBackColor = True
        Me.Button_save_para.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button_total)
        Me.GroupBox6.Controls.Add(Me.RichTextBox_totaltime)
        Me.GroupBox6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(15, 339)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(375, 140)
        Me.GroupBox6.TabIndex = 95
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "運転積算時間"
        '
        'Button_total
        '
        Me.Button_total.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_total.Location = New System.Drawing.Point(281, 17)
        Me.Button_total.Name = "Button_total"
        Me.Button_total.Size = New System.Drawing.Size(81, 29)
        Me.Button_total.TabIndex = 97
        Me.Button_total.Text = "読込"
        Me.Button_total.UseVisualStyleBackColor = True
        '
        'RichTextBox_totaltime
        '
        Me.RichTextBox_totaltime.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichTextBox_totaltime.Location = New System.Drawing.Point(11, 50)
        Me.RichTextBox_totaltime.Name = "RichTextBox_totaltime"
        Me.RichTextBox_totaltime.ReadOnly = True
        Me.RichTextBox_totaltime.Size = New System.Drawing.Size(350, 84)
        Me.RichTextBox_totaltime.TabIndex = 40
        Me.RichTextBox_totaltime.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button_blind_rese)
        Me.GroupBox5.Controls.Add(Me.Button_rese)
        Me.GroupBox5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(507, 32)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(313, 140)
        Me.GroupBox5.TabIndex = 94
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "初期化"
        '
        'Button_blind_rese
        '
        Me.Button_blind_rese.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_blind_rese.Location = New System.Drawing.Point(39, 82)
        Me.Button_blind_rese.Name = "Button_blind_rese"
        Me.Button_blind_rese.Size = New System.Drawing.Size(235, 35)
        Me.Button_blind_rese.TabIndex = 3
        Me.Button_blind_rese.Text = "ブラインド設定 初期化"
        Me.Button_blind_rese.UseVisualStyleBackColor = True
        '
        'Button_rese
        '
        Me.Button_rese.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_rese.Location = New System.Drawing.Point(39, 34)
        Me.Button_rese.Name = "Button_rese"
        Me.Button_rese.Size = New System.Drawing.Size(235, 35)
        Me.Button_rese.TabIndex = 2
        Me.Button_rese.Text = "パラメータ 初期化"
        Me.Button_rese.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(15, 18)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(474, 308)
        Me.TabControl2.TabIndex = 38
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TextBox_AT1_off)
        Me.TabPage5.Controls.Add(Me.Button_ATOFF)
        Me.TabPage5.Controls.Add(Me.Button_ATON)
        Me.TabPage5.Controls.Add(Me.Label50)
        Me.TabPage5.Controls.Add(Me.Button_ATSET)
        Me.TabPage5.Controls.Add(Me.Label48)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(466, 281)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "オートチューニング"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TextBox_AT1_off
        '
        Me.TextBox_AT1_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_AT1_off.Location = New System.Drawing.Point(173, 31)
        Me.TextBox_AT1_off.Name = "TextBox_AT1_off"
        Me.TextBox_AT1_off.Size = New System.Drawing.Size(76, 26)
        Me.TextBox_AT1_off.TabIndex = 111
        Me.TextBox_AT1_off.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button_ATOFF
        '
        Me.Button_ATOFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_ATOFF.Location = New System.Drawing.Point(213, 93)
        Me.Button_ATOFF.Name = "Button_ATOFF"
        Me.Button_ATOFF.Size = New System.Drawing.Size(80, 50)
        Me.Button_ATOFF.TabIndex = 104
        Me.Button_ATOFF.Text = "停止"
        Me.Button_ATOFF.UseVisualStyleBackColor = True
        '
        'Button_ATON
        '
        Me.Button_ATON.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_ATON.Location = New System.Drawing.Point(85, 93)
        Me.Button_ATON.Name = "Button_ATON"
        Me.Button_ATON.Size = New System.Drawing.Size(80, 50)
        Me.Button_ATON.TabIndex = 103
        Me.Button_ATON.Text = "実行"
        Me.Button_ATON.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.Location = New System.Drawing.Point(6, 180)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(383, 15)
        Me.Label50.TabIndex = 102
        Me.Label50.Text = "＊AT実行温度は、設定温度SVと連動しています。"
        '
        'Button_ATSET
        '
        Me.Button_ATSET.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_ATSET.Location = New System.Drawing.Point(309, 20)
        Me.Button_ATSET.Name = "Button_ATSET"
        Me.Button_ATSET.Size = New System.Drawing.Size(80, 50)
        Me.Button_ATSET.TabIndex = 101
        Me.Button_ATSET.Text = "AT温度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定"
        Me.Button_ATSET.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.Location = New System.Drawing.Point(26, 37)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(127, 16)
        Me.Label48.TabIndex = 95
        Me.Label48.Text = "ＡＴ実行温度："
        '
        'Label47
        '
        Me.Label47.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(255, 36)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(25, 16)
        Me.Label47.TabIndex = 94
        Me.Label47.Text = "℃"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TextBox_AT3)
        Me.TabPage8.Controls.Add(Me.TextBox_AT2)
        Me.TabPage8.Controls.Add(Me.TextBox_AT1)
        Me.TabPage8.Controls.Add(Me.Label15)
        Me.TabPage8.Controls.Add(Me.Label9)
        Me.TabPage8.Controls.Add(Me.Button_ATallOFF)
        Me.TabPage8.Controls.Add(Me.Button_ATallON)
        Me.TabPage8.Controls.Add(Me.Button_AT3SET)
        Me.TabPage8.Controls.Add(Me.Button_AT3OFF)
        Me.TabPage8.Controls.Add(Me.Button_AT3ON)
        Me.TabPage8.Controls.Add(Me.Button_AT2SET)
        Me.TabPage8.Controls.Add(Me.Button_AT2OFF)
        Me.TabPage8.Controls.Add(Me.Button_AT2ON)
        Me.TabPage8.Controls.Add(Me.Button_AT1SET)
        Me.TabPage8.Controls.Add(Me.Button_AT1OFF)
        Me.TabPage8.Controls.Add(Me.Label54)
        Me.TabPage8.Controls.Add(Me.Button_AT1ON)
        Me.TabPage8.Controls.Add(Me.Label52)
        Me.TabPage8.Controls.Add(Me.Label57)
        Me.TabPage8.Controls.Add(Me.Label55)
        Me.TabPage8.Controls.Add(Me.Label53)
        Me.TabPage8.Controls.Add(Me.Label51)
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(466, 281)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "3ゾーンPIDのオートチューニング"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TextBox_AT3
        '
        Me.TextBox_AT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_AT3.Location = New System.Drawing.Point(17, 229)
        Me.TextBox_AT3.Name = "TextBox_AT3"
        Me.TextBox_AT3.Size = New System.Drawing.Size(76, 26)
        Me.TextBox_AT3.TabIndex = 126
        Me.TextBox_AT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_AT2
        '
        Me.TextBox_AT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_AT2.Location = New System.Drawing.Point(17, 132)
        Me.TextBox_AT2.Name = "TextBox_AT2"
        Me.TextBox_AT2.Size = New System.Drawing.Size(76, 26)
        Me.TextBox_AT2.TabIndex = 125
        Me.TextBox_AT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_AT1
        '
        Me.TextBox_AT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_AT1.Location = New System.Drawing.Point(17, 41)
        Me.TextBox_AT1.Name = "TextBox_AT1"
        Me.TextBox_AT1.Size = New System.Drawing.Size(76, 26)
        Me.TextBox_AT1.TabIndex = 124
        Me.TextBox_AT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 179)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(362, 11)
        Me.Label15.TabIndex = 123
        Me.Label15.Text = "---------------------------------------------------"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(355, 11)
        Me.Label9.TabIndex = 122
        Me.Label9.Text = "--------------------------------------------------"
        '
        'Button_ATallOFF
        '
        Me.Button_ATallOFF.Location = New System.Drawing.Point(387, 140)
        Me.Button_ATallOFF.Name = "Button_ATallOFF"
        Me.Button_ATallOFF.Size = New System.Drawing.Size(63, 87)
        Me.Button_ATallOFF.TabIndex = 121
        Me.Button_ATallOFF.Text = "一括AT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "停止"
        Me.Button_ATallOFF.UseVisualStyleBackColor = True
        '
        'Button_ATallON
        '
        Me.Button_ATallON.Location = New System.Drawing.Point(387, 43)
        Me.Button_ATallON.Name = "Button_ATallON"
        Me.Button_ATallON.Size = New System.Drawing.Size(63, 87)
        Me.Button_ATallON.TabIndex = 120
        Me.Button_ATallON.Text = "一括AT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実行"
        Me.Button_ATallON.UseVisualStyleBackColor = True
        '
        'Button_AT3SET
        '
        Me.Button_AT3SET.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT3SET.Location = New System.Drawing.Point(139, 224)
        Me.Button_AT3SET.Name = "Button_AT3SET"
        Me.Button_AT3SET.Size = New System.Drawing.Size(80, 38)
        Me.Button_AT3SET.TabIndex = 119
        Me.Button_AT3SET.Text = "AT3温度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定"
        Me.Button_AT3SET.UseVisualStyleBackColor = True
        '
        'Button_AT3OFF
        '
        Me.Button_AT3OFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT3OFF.Location = New System.Drawing.Point(296, 223)
        Me.Button_AT3OFF.Name = "Button_AT3OFF"
        Me.Button_AT3OFF.Size = New System.Drawing.Size(62, 38)
        Me.Button_AT3OFF.TabIndex = 118
        Me.Button_AT3OFF.Text = "停止"
        Me.Button_AT3OFF.UseVisualStyleBackColor = True
        '
        'Button_AT3ON
        '
        Me.Button_AT3ON.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT3ON.Location = New System.Drawing.Point(225, 223)
        Me.Button_AT3ON.Name = "Button_AT3ON"
        Me.Button_AT3ON.Size = New System.Drawing.Size(62, 38)
        Me.Button_AT3ON.TabIndex = 117
        Me.Button_AT3ON.Text = "実行"
        Me.Button_AT3ON.UseVisualStyleBackColor = True
        '
        'Button_AT2SET
        '
        Me.Button_AT2SET.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT2SET.Location = New System.Drawing.Point(139, 126)
        Me.Button_AT2SET.Name = "Button_AT2SET"
        Me.Button_AT2SET.Size = New System.Drawing.Size(80, 38)
        Me.Button_AT2SET.TabIndex = 116
        Me.Button_AT2SET.Text = "AT2温度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定"
        Me.Button_AT2SET.UseVisualStyleBackColor = True
        '
        'Button_AT2OFF
        '
        Me.Button_AT2OFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT2OFF.Location = New System.Drawing.Point(296, 125)
        Me.Button_AT2OFF.Name = "Button_AT2OFF"
        Me.Button_AT2OFF.Size = New System.Drawing.Size(62, 38)
        Me.Button_AT2OFF.TabIndex = 115
        Me.Button_AT2OFF.Text = "停止"
        Me.Button_AT2OFF.UseVisualStyleBackColor = True
        '
        'Button_AT2ON
        '
        Me.Button_AT2ON.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT2ON.Location = New System.Drawing.Point(225, 125)
        Me.Button_AT2ON.Name = "Button_AT2ON"
        Me.Button_AT2ON.Size = New System.Drawing.Size(62, 38)
        Me.Button_AT2ON.TabIndex = 114
        Me.Button_AT2ON.Text = "実行"
        Me.Button_AT2ON.UseVisualStyleBackColor = True
        '
        'Button_AT1SET
        '
        Me.Button_AT1SET.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT1SET.Location = New System.Drawing.Point(139, 35)
        Me.Button_AT1SET.Name = "Button_AT1SET"
        Me.Button_AT1SET.Size = New System.Drawing.Size(80, 38)
        Me.Button_AT1SET.TabIndex = 113
        Me.Button_AT1SET.Text = "AT1温度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定"
        Me.Button_AT1SET.UseVisualStyleBackColor = True
        '
        'Button_AT1OFF
        '
        Me.Button_AT1OFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT1OFF.Location = New System.Drawing.Point(296, 35)
        Me.Button_AT1OFF.Name = "Button_AT1OFF"
        Me.Button_AT1OFF.Size = New System.Drawing.Size(62, 38)
        Me.Button_AT1OFF.TabIndex = 106
        Me.Button_AT1OFF.Text = "停止"
        Me.Button_AT1OFF.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(6, 196)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(153, 16)
        Me.Label54.TabIndex = 112
        Me.Label54.Text = "・高温ゾーンＡＴ3"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_AT1ON
        '
        Me.Button_AT1ON.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_AT1ON.Location = New System.Drawing.Point(225, 35)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
