' Sets up the main window of a serial-port monitor and holds its state as form fields: lists of
' measurements with their times and dates, start and record times, and strings for the latest
' readings. On load, only Timer_prog_run runs, the main controls are hidden, several tab pages are
' detached, and the port list is filled from the ports the system reports. The first tick of
' Timer_prog_run with the splash image showing waits two seconds, hides the splash, then sizes and
' shows the main UI. Each later tick only refreshes the clock label. Two buttons change the window
' title and rescan the ports.
Imports System.Drawing
Imports System.Windows.Forms
Imports System
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic


Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form


    '======================================================
    '   通信処理
    '======================================================

    ''' <summary>通信ポート</summary>
    Dim comPORT As String

    ''' <summary>受信データ</summary>
    Dim receivedData As String = ""
    Dim receivedData1 As String = ""

    '当日の温度計測データを格納するリスト
    Dim data_temp As New List(Of Double)
    Dim data_time As New List(Of Double)
    Dim data_ALPV As New List(Of Double)
    Dim data_MV As New List(Of Decimal)
    Dim data_err As New List(Of Double)
    Dim data_opMode As New List(Of Double)
    Dim data_yyyymmdd As New List(Of Date)


    '表示・記録の開始時刻
    Dim start_time As Date = Now() '起動時刻を格納
    Dim record_time As Date = Now() '起動時刻を格納
    Dim time_elapsed As Integer = 0 '時刻差をint型にして保存
    Dim record As Boolean = False
    Dim recording As Boolean = False

    'comポートが占有されているかを調べる送信命令
    Dim rs485_busy As Boolean = False

    ''' <summary>
    ''' Every reading field starts as an empty string instead of Nothing, so it can be compared or
    ''' joined before any value is read.
    ''' </summary>
    Dim temp_mea As String = "", SV As String = "", opMode As String = "", delayOpMode As String = "", output As String = "", err_code As String = "", err_code2 As String = ""
    Dim tmMode As String = "", tm_m As String = "", ISEL As String = "", ALPV As String = "", tas1 As String = "", tas2 As String = "", step_code As String = ""


    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Form load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' This is the same base title that Button_title_Click restores when its text box is empty.
        Me.Text = "HAPmonitor_ver.02.00"


        'プログラム立ち上げ時のUI設定
        Timer_prog_run.Enabled = True
        ' Only Timer_prog_run runs at start, because it drives the switch from splash to main UI.
        ' The polling, chart, error and log timers stay off.
        Timer_getTemp.Enabled = False
        Timer_getTemp_prog.Enabled = False
        Timer_chart.Enabled = False
        Timer_geterr.Enabled = False
        Timer_log.Enabled = False

        'Labelシリアル通信停止中を設定
        lbl_serial_stat.Text = "切断中"
        lbl_serial_stat.ForeColor = Color.Red

        '初期化処理
        comPORT = ""

        '初期値設定
        ComboBox_BaudRate.Text = "9600bps"
        ComboBox_DataBits.Text = "8bit"
        ComboBox_Parity.Text = "none：機能なし"
        ComboBox_StopBits.Text = "2bit"

        'ポート名をすべて取得する
        Dim portArray As String() = SerialPort.GetPortNames()

        ComboBox_comport.Items.Clear()

        ' 取得したポート名をComboBoxに追加する
        Try
            For Each portName As String In portArray	'追加するポートがなくなるまで繰り返す
                ComboBox_comport.Items.Add(portName)
            Next

            ' With no serial ports, the list stays empty and nothing is selected, because index 0
            ' is set only when at least one item exists.
            If (ComboBox_comport.Items.Count > 0) Then
                ComboBox_comport.SelectedIndex = 0	'ポートの選択位置をポート名リストの0にする	
            End If
        Catch ex As Exception
        End Try

        'パネル、ログイン入力画面以外を無効化
        TabControl1.Visible = False
        RichTextBox1.Visible = False
        GroupBox10.Visible = False
        PictureBox_logo.Visible = False
        Button2.Visible = False
        Label14.Visible = False
        Label_time.Visible = False

        ' Remove only detaches these pages from TabControl1 and does not dispose them, so showing
        ' them again needs TabPages.Add.
        TabControl1.TabPages.Remove(TabPage2)    '表示
        TabControl1.TabPages.Remove(TabPage3)    '入出力
        TabControl1.TabPages.Remove(TabPage7)    '表示初期設定
        TabControl1.TabPages.Remove(TabPage4)    '追加
        TabControl1.TabPages.Remove(TabPage9)    'プログラム運転
        TabControl1.TabPages.Remove(TabPage6)    '先行機初期書込
        TabControl1.TabPages.Remove(TabPage10)   '設定メモ

    End Sub

    Private Sub Timer_prog_run_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_prog_run.Tick

        '■1 プログラム起動時にスプラッシュ画面の表示処理
        'スプラッシュ画面が立ち上がり中の動作
        If PictureBox_startup.Visible = True Then
            ' Sleep blocks the UI thread, so the window stays frozen with the splash image shown
            ' for two seconds.
            System.Threading.Thread.Sleep(2000)
            PictureBox_startup.Visible = False
            Me.Width = 1098
            Me.Height = 701
            MaximizeBox = True
            MinimizeBox = True
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
            Me.AutoScroll = True
            TabControl1.Visible = True
            RichTextBox1.Visible = True
            GroupBox10.Visible = True
            PictureBox_logo.Visible = True
            Button2.Visible = True
            Label14.Visible = True
            Label_time.Visible = True
            Me.Location = New System.Drawing.Point(50, 20)

            '■2
        ElseIf PictureBox_startup.Visible = False Then
            ' Once the splash is gone, the timer fires every 55 ms, so a change of second shows in
            ' Label_time within about 55 ms.
            Timer_prog_run.Interval = 55
            Label_time.Text = Format(Now, "yyyy/MM/dd HH:mm:ss")

        End If

    End Sub

    'タイトルの設定変更
    Private Sub Button_title_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_title.Click

        If TextBox_title.Text = "" Then
            Me.Text = "HAPmonitor_ver.02.00"
        Else
            ' For example, a title "Line A" gives "HAPmonitor_ver.02.00 _［ Line A ］".
            Me.Text = "HAPmonitor_ver.02.00 _［ " + TextBox_title.Text + " ］"
        End If

    End Sub

    'シリアル端子の再取得
    Private Sub Button_port_update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_port_update.Click

        'ポート名をすべて取得する
        Try
            Dim portArray As String() = SerialPort.GetPortNames()

            ComboBox_comport.Items.Clear()

            ' 取得したポート名をComboBoxに追加する
            Dim portName As String

            For Each portName In portArray	'追加するポートがなくなるまで繰り返す
                ComboBox_comport.Items.Add(portName)
            Next

            ' With no ports this line has no guard, so it throws. The empty Catch then leaves the
            ' combo box cleared with nothing selected.
            ComboBox_comport.SelectedIndex = 0	'ポートの選択位置をポート名リストの0にする	

        Catch ex As Exception

        End Try

    End Sub

End Class
