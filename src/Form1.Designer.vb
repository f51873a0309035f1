Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ChartArea15 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series69 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series73 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series77 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series81 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea16 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series92 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea9 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim CustomLabel21 As System.Windows.Forms.DataVisualization.Charting.CustomLabel = New System.Windows.Forms.DataVisualization.Charting.CustomLabel()
        Dim CustomLabel22 As System.Windows.Forms.DataVisualization.Charting.CustomLabel = New System.Windows.Forms.DataVisualization.Charting.CustomLabel()
        Dim CustomLabel23 As System.Windows.Forms.DataVisualization.Charting.CustomLabel = New System.Windows.Forms.DataVisualization.Charting.CustomLabel()
        Dim CustomLabel24 As System.Windows.Forms.DataVisualization.Charting.CustomLabel = New System.Windows.Forms.DataVisualization.Charting.CustomLabel()
        Dim CustomLabel25 As System.Windows.Forms.DataVisualization.Charting.CustomLabel = New System.Windows.Forms.DataVisualization.Charting.CustomLabel()
        Dim Series49 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series50 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series51 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series52 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series32 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series36 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series38 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series60 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series82 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series79 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series70 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series71 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series72 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series74 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series75 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series76 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series78 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series80 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim VListItem5 As VIBlend.WinForms.Controls.ListItem = New VIBlend.WinForms.Controls.ListItem()
        Dim VListItem6 As VIBlend.WinForms.Controls.ListItem = New VIBlend.WinForms.Controls.ListItem()
        Dim VListItem7 As VIBlend.WinForms.Controls.ListItem = New VIBlend.WinForms.Controls.ListItem()
        Dim VListItem8 As VIBlend.WinForms.Controls.ListItem = New VIBlend.WinForms.Controls.ListItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TS3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Button79 = New System.Windows.Forms.Button()
        Me.Button80 = New System.Windows.Forms.Button()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.VCheckBox8 = New VIBlend.WinForms.Controls.vCheckBox()
        Me.VCheckBox2 = New VIBlend.WinForms.Controls.vCheckBox()
        Me.VCheckBox1 = New VIBlend.WinForms.Controls.vCheckBox()
        Me.VGroupBox2 = New VIBlend.WinForms.Controls.vGroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.RTB1 = New System.Windows.Forms.RichTextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FIleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechnicalSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PołożeniePlikuiniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker27 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker26 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker25 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker24 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker13 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker12 = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker9 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Button99 = New System.Windows.Forms.Button()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.VTrackBar19 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar18 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar17 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar16 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar14 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar15 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar13 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar12 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar11 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Button75 = New System.Windows.Forms.Button()
        Me.VCheckBox7 = New VIBlend.WinForms.Controls.vCheckBox()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.VNumericUpDown7 = New VIBlend.WinForms.Controls.vNumericUpDown()
        Me.VNumericUpDown6 = New VIBlend.WinForms.Controls.vNumericUpDown()
        Me.VNumericUpDown5 = New VIBlend.WinForms.Controls.vNumericUpDown()
        Me.VNumericUpDown4 = New VIBlend.WinForms.Controls.vNumericUpDown()
        Me.VNumericUpDown3 = New VIBlend.WinForms.Controls.vNumericUpDown()
        Me.VNumericUpDown2 = New VIBlend.WinForms.Controls.vNumericUpDown()
        Me.VNumericUpDown1 = New VIBlend.WinForms.Controls.vNumericUpDown()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Button72 = New System.Windows.Forms.Button()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Button71 = New System.Windows.Forms.Button()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.VLabel16 = New VIBlend.WinForms.Controls.vLabel()
        Me.VLabel13 = New VIBlend.WinForms.Controls.vLabel()
        Me.VLabel12 = New VIBlend.WinForms.Controls.vLabel()
        Me.VLabel9 = New VIBlend.WinForms.Controls.vLabel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.VTrackBar10 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar9 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar8 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar6 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar5 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar4 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar2 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.Chart5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.Chart6 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.VProgressBar2 = New VIBlend.WinForms.Controls.vProgressBar()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.DateTimePicker11 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker10 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.VTextBox7 = New VIBlend.WinForms.Controls.vTextBox()
        Me.VButton2 = New VIBlend.WinForms.Controls.vButton()
        Me.VTextBox6 = New VIBlend.WinForms.Controls.vTextBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.VButton1 = New VIBlend.WinForms.Controls.vButton()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Button78 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.VProgressBar1a = New VIBlend.WinForms.Controls.vProgressBar()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.VProgressBar1 = New VIBlend.WinForms.Controls.vCircularProgressBar()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.VGroupBox3 = New VIBlend.WinForms.Controls.vGroupBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.VTrackBar7 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.VTrackBar3 = New VIBlend.WinForms.Controls.vTrackBar()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar4 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar5 = New System.Windows.Forms.ProgressBar()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DateTimePicker19 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker18 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker17 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker16 = New System.Windows.Forms.DateTimePicker()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.RichTextBox6 = New System.Windows.Forms.RichTextBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.ProgressBar9 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar8 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar7 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar6 = New System.Windows.Forms.ProgressBar()
        Me.DateTimePicker23 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker22 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker21 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker20 = New System.Windows.Forms.DateTimePicker()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox()
        Me.DateTimePicker15 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker14 = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.VListBox1 = New VIBlend.WinForms.Controls.vListBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VGroupBox2.SuspendLayout()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        Me.VTrackBar14.SuspendLayout()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox33.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox32.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.VGroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.VTrackBar7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        resources.ApplyResources(Me.ToolStripStatusLabel3, "ToolStripStatusLabel3")
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        '
        'TSL1
        '
        resources.ApplyResources(Me.TSL1, "TSL1")
        Me.TSL1.Name = "TSL1"
        '
        'TSL2
        '
        resources.ApplyResources(Me.TSL2, "TSL2")
        Me.TSL2.Name = "TSL2"
        '
        'TSL3
        '
        Me.TSL3.Name = "TSL3"
        resources.ApplyResources(Me.TSL3, "TSL3")
        '
        'ToolStripStatusLabel2
        '
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'TS3
        '
        resources.ApplyResources(Me.TS3, "TS3")
        Me.TS3.Name = "TS3"
        '
        'ToolStripStatusLabel1
        '
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.Name = "CheckBox4"
        Me.ToolTip1.SetToolTip(Me.CheckBox4, resources.GetString("CheckBox4.ToolTip"))
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        Me.ToolTip1.SetToolTip(Me.Label57, resources.GetString("Label57.ToolTip"))
        '
        'Button79
        '
        resources.ApplyResources(Me.Button79, "Button79")
        Me.Button79.Name = "Button79"
        Me.ToolTip1.SetToolTip(Me.Button79, resources.GetString("Button79.ToolTip"))
        Me.Button79.UseVisualStyleBackColor = True
        '
        'Button80
        '
        resources.ApplyResources(Me.Button80, "Button80")
        Me.Button80.Name = "Button80"
        Me.ToolTip1.SetToolTip(Me.Button80, resources.GetString("Button80.ToolTip"))
        Me.Button80.UseVisualStyleBackColor = True
        '
        'NumericUpDown22
        '
        resources.ApplyResources(Me.NumericUpDown22, "NumericUpDown22")
        Me.NumericUpDown22.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.ToolTip1.SetToolTip(Me.NumericUpDown22, resources.GetString("NumericUpDown22.ToolTip"))
        Me.NumericUpDown22.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'VCheckBox8
        '
        Me.VCheckBox8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VCheckBox8, "VCheckBox8")
        Me.VCheckBox8.Name = "VCheckBox8"
        Me.ToolTip1.SetToolTip(Me.VCheckBox8, resources.GetString("VCheckBox8.ToolTip"))
        Me.VCheckBox8.UseVisualStyleBackColor = False
        Me.VCheckBox8.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VCheckBox2
        '
        Me.VCheckBox2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VCheckBox2, "VCheckBox2")
        Me.VCheckBox2.Name = "VCheckBox2"
        Me.ToolTip1.SetToolTip(Me.VCheckBox2, resources.GetString("VCheckBox2.ToolTip"))
        Me.VCheckBox2.UseVisualStyleBackColor = False
        Me.VCheckBox2.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VCheckBox1
        '
        Me.VCheckBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VCheckBox1, "VCheckBox1")
        Me.VCheckBox1.Name = "VCheckBox1"
        Me.ToolTip1.SetToolTip(Me.VCheckBox1, resources.GetString("VCheckBox1.ToolTip"))
        Me.VCheckBox1.UseVisualStyleBackColor = False
        Me.VCheckBox1.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VGroupBox2
        '
        Me.VGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.VGroupBox2.Controls.Add(Me.Label15)
        Me.VGroupBox2.Controls.Add(Me.ComboBox1)
        Me.VGroupBox2.Controls.Add(Me.Button2)
        resources.ApplyResources(Me.VGroupBox2, "VGroupBox2")
        Me.VGroupBox2.ForeColor = System.Drawing.Color.Black
        Me.VGroupBox2.Name = "VGroupBox2"
        Me.VGroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.VGroupBox2, resources.GetString("VGroupBox2.ToolTip"))
        Me.VGroupBox2.UseThemeBorderColor = True
        Me.VGroupBox2.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.[DEFAULT]
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Name = "Label15"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 2000
        '
        'RTB1
        '
        Me.RTB1.BackColor = System.Drawing.Color.White
        Me.RTB1.HideSelection = False
        resources.ApplyResources(Me.RTB1, "RTB1")
        Me.RTB1.Name = "RTB1"
        Me.RTB1.ShowSelectionMargin = True
        Me.RTB1.UseWaitCursor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FIleToolStripMenuItem
        '
        Me.FIleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FIleToolStripMenuItem.Name = "FIleToolStripMenuItem"
        resources.ApplyResources(Me.FIleToolStripMenuItem, "FIleToolStripMenuItem")
        '
        'ExitToolStripMenuItem
        '
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.TechnicalSupportToolStripMenuItem, Me.PołożeniePlikuiniToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'AboutToolStripMenuItem
        '
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        '
        'TechnicalSupportToolStripMenuItem
        '
        resources.ApplyResources(Me.TechnicalSupportToolStripMenuItem, "TechnicalSupportToolStripMenuItem")
        Me.TechnicalSupportToolStripMenuItem.Name = "TechnicalSupportToolStripMenuItem"
        '
        'PołożeniePlikuiniToolStripMenuItem
        '
        resources.ApplyResources(Me.PołożeniePlikuiniToolStripMenuItem, "PołożeniePlikuiniToolStripMenuItem")
        Me.PołożeniePlikuiniToolStripMenuItem.Name = "PołożeniePlikuiniToolStripMenuItem"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FIleToolStripMenuItem, Me.HelpToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'BackgroundWorker1
        '
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button23
        '
        resources.ApplyResources(Me.Button23, "Button23")
        Me.Button23.Name = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button25
        '
        resources.ApplyResources(Me.Button25, "Button25")
        Me.Button25.Name = "Button25"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Cursor = System.Windows.Forms.Cursors.No
        resources.ApplyResources(Me.Button26, "Button26")
        Me.Button26.Name = "Button26"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'NumericUpDown6
        '
        resources.ApplyResources(Me.NumericUpDown6, "NumericUpDown6")
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown4
        '
        resources.ApplyResources(Me.NumericUpDown4, "NumericUpDown4")
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'DateTimePicker7
        '
        resources.ApplyResources(Me.DateTimePicker7, "DateTimePicker7")
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.ShowUpDown = True
        Me.DateTimePicker7.Value = New Date(2009, 9, 29, 0, 0, 0, 0)
        '
        'DateTimePicker6
        '
        resources.ApplyResources(Me.DateTimePicker6, "DateTimePicker6")
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.ShowUpDown = True
        Me.DateTimePicker6.Value = New Date(2009, 9, 29, 0, 0, 0, 0)
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button17
        '
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.Name = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        resources.ApplyResources(Me.CheckBox7, "CheckBox7")
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'DateTimePicker5
        '
        resources.ApplyResources(Me.DateTimePicker5, "DateTimePicker5")
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.Value = New Date(2013, 12, 1, 0, 0, 0, 0)
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'NumericUpDown2
        '
        resources.ApplyResources(Me.NumericUpDown2, "NumericUpDown2")
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        '
        'DateTimePicker4
        '
        resources.ApplyResources(Me.DateTimePicker4, "DateTimePicker4")
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Value = New Date(2013, 12, 3, 0, 0, 0, 0)
        '
        'DateTimePicker3
        '
        resources.ApplyResources(Me.DateTimePicker3, "DateTimePicker3")
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Value = New Date(2009, 9, 30, 0, 0, 0, 0)
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox9.Controls.Add(Me.PictureBox12)
        Me.GroupBox9.Controls.Add(Me.Button9)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.GroupBox9.Controls.Add(Me.Label46)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.CheckBox1)
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'PictureBox12
        '
        resources.ApplyResources(Me.PictureBox12, "PictureBox12")
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.TabStop = False
        '
        'Button9
        '
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.PictureBox9)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox3.Controls.Add(Me.CheckBox4)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker4)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'PictureBox9
        '
        resources.ApplyResources(Me.PictureBox9, "PictureBox9")
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.PictureBox11)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Label35)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'PictureBox11
        '
        resources.ApplyResources(Me.PictureBox11, "PictureBox11")
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.TabStop = False
        '
        'Button13
        '
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.Name = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'NumericUpDown3
        '
        resources.ApplyResources(Me.NumericUpDown3, "NumericUpDown3")
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Button11
        '
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.Name = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Name = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'Button16
        '
        resources.ApplyResources(Me.Button16, "Button16")
        Me.Button16.Name = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button18
        '
        resources.ApplyResources(Me.Button18, "Button18")
        Me.Button18.Name = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Controls.Add(Me.DateTimePicker27)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker26)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker25)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker24)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker13)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker12)
        Me.GroupBox7.Controls.Add(Me.PictureBox4)
        Me.GroupBox7.Controls.Add(Me.Button18)
        Me.GroupBox7.Controls.Add(Me.Button16)
        Me.GroupBox7.Controls.Add(Me.CheckBox8)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker9)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker8)
        Me.GroupBox7.Controls.Add(Me.Label90)
        Me.GroupBox7.Controls.Add(Me.Label94)
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.Controls.Add(Me.Label93)
        Me.GroupBox7.Controls.Add(Me.Label83)
        Me.GroupBox7.Controls.Add(Me.Label68)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'DateTimePicker27
        '
        resources.ApplyResources(Me.DateTimePicker27, "DateTimePicker27")
        Me.DateTimePicker27.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker27.Name = "DateTimePicker27"
        Me.DateTimePicker27.ShowUpDown = True
        Me.DateTimePicker27.Value = New Date(2013, 12, 8, 16, 0, 0, 0)
        '
        'DateTimePicker26
        '
        resources.ApplyResources(Me.DateTimePicker26, "DateTimePicker26")
        Me.DateTimePicker26.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker26.Name = "DateTimePicker26"
        Me.DateTimePicker26.ShowUpDown = True
        Me.DateTimePicker26.Value = New Date(2013, 12, 8, 13, 0, 0, 0)
        '
        'DateTimePicker25
        '
        resources.ApplyResources(Me.DateTimePicker25, "DateTimePicker25")
        Me.DateTimePicker25.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker25.Name = "DateTimePicker25"
        Me.DateTimePicker25.ShowUpDown = True
        Me.DateTimePicker25.Value = New Date(2013, 12, 8, 17, 0, 0, 0)
        '
        'DateTimePicker24
        '
        resources.ApplyResources(Me.DateTimePicker24, "DateTimePicker24")
        Me.DateTimePicker24.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker24.Name = "DateTimePicker24"
        Me.DateTimePicker24.ShowUpDown = True
        Me.DateTimePicker24.Value = New Date(2013, 12, 8, 12, 0, 0, 0)
        '
        'DateTimePicker13
        '
        resources.ApplyResources(Me.DateTimePicker13, "DateTimePicker13")
        Me.DateTimePicker13.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker13.Name = "DateTimePicker13"
        Me.DateTimePicker13.ShowUpDown = True
        Me.DateTimePicker13.Value = New Date(2012, 11, 13, 19, 0, 0, 0)
        '
        'DateTimePicker12
        '
        resources.ApplyResources(Me.DateTimePicker12, "DateTimePicker12")
        Me.DateTimePicker12.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker12.Name = "DateTimePicker12"
        Me.DateTimePicker12.ShowUpDown = True
        Me.DateTimePicker12.Value = New Date(2012, 11, 13, 16, 0, 0, 0)
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'CheckBox8
        '
        resources.ApplyResources(Me.CheckBox8, "CheckBox8")
        Me.CheckBox8.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'DateTimePicker9
        '
        resources.ApplyResources(Me.DateTimePicker9, "DateTimePicker9")
        Me.DateTimePicker9.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker9.Name = "DateTimePicker9"
        Me.DateTimePicker9.ShowUpDown = True
        Me.DateTimePicker9.Value = New Date(2009, 9, 29, 14, 0, 0, 0)
        '
        'DateTimePicker8
        '
        resources.ApplyResources(Me.DateTimePicker8, "DateTimePicker8")
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.ShowUpDown = True
        Me.DateTimePicker8.Value = New Date(2009, 9, 29, 10, 0, 0, 0)
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.ForeColor = System.Drawing.Color.Orange
        Me.Label90.Name = "Label90"
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.ForeColor = System.Drawing.Color.Blue
        Me.Label94.Name = "Label94"
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.ForeColor = System.Drawing.Color.Green
        Me.Label70.Name = "Label70"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Name = "Label7"
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.ForeColor = System.Drawing.Color.Orange
        Me.Label69.Name = "Label69"
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.ForeColor = System.Drawing.Color.Blue
        Me.Label93.Name = "Label93"
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Name = "Label83"
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.ForeColor = System.Drawing.Color.Green
        Me.Label68.Name = "Label68"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Name = "Label6"
        '
        'Label119
        '
        resources.ApplyResources(Me.Label119, "Label119")
        Me.Label119.Name = "Label119"
        '
        'PictureBox6
        '
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'CheckBox32
        '
        resources.ApplyResources(Me.CheckBox32, "CheckBox32")
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        resources.ApplyResources(Me.CheckBox18, "CheckBox18")
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'PictureBox18
        '
        resources.ApplyResources(Me.PictureBox18, "PictureBox18")
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.TabStop = False
        '
        'Label101
        '
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.Name = "Label101"
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        '
        'ComboBox6
        '
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {resources.GetString("ComboBox6.Items"), resources.GetString("ComboBox6.Items1"), resources.GetString("ComboBox6.Items2"), resources.GetString("ComboBox6.Items3"), resources.GetString("ComboBox6.Items4"), resources.GetString("ComboBox6.Items5")})
        Me.ComboBox6.Name = "ComboBox6"
        '
        'ComboBox4
        '
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {resources.GetString("ComboBox4.Items"), resources.GetString("ComboBox4.Items1"), resources.GetString("ComboBox4.Items2"), resources.GetString("ComboBox4.Items3"), resources.GetString("ComboBox4.Items4"), resources.GetString("ComboBox4.Items5"), resources.GetString("ComboBox4.Items6"), resources.GetString("ComboBox4.Items7"), resources.GetString("ComboBox4.Items8"), resources.GetString("ComboBox4.Items9"), resources.GetString("ComboBox4.Items10"), resources.GetString("ComboBox4.Items11"), resources.GetString("ComboBox4.Items12"), resources.GetString("ComboBox4.Items13"), resources.GetString("ComboBox4.Items14"), resources.GetString("ComboBox4.Items15"), resources.GetString("ComboBox4.Items16"), resources.GetString("ComboBox4.Items17"), resources.GetString("ComboBox4.Items18"), resources.GetString("ComboBox4.Items19")})
        Me.ComboBox4.Name = "ComboBox4"
        '
        'DateTimePicker1
        '
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Value = New Date(2011, 9, 1, 10, 0, 0, 0)
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NumericUpDown5, "NumericUpDown5")
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Name = "Label71"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NumericUpDown1, "NumericUpDown1")
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'DateTimePicker2
        '
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Value = New Date(2011, 9, 1, 17, 0, 0, 0)
        '
        'Label100
        '
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.Name = "Label100"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.CheckBox6)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown7)
        Me.GroupBox6.Controls.Add(Me.Chart1)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'CheckBox6
        '
        resources.ApplyResources(Me.CheckBox6, "CheckBox6")
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.NumericUpDown7, "NumericUpDown7")
        Me.NumericUpDown7.Name = "NumericUpDown7"
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderlineWidth = 0
        Me.Chart1.CausesValidation = False
        ChartArea15.AxisX.InterlacedColor = System.Drawing.Color.Gray
        ChartArea15.AxisX.LabelAutoFitMaxFontSize = 7
        ChartArea15.AxisX.LabelAutoFitMinFontSize = 7
        ChartArea15.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Transparent
        ChartArea15.AxisX.LabelStyle.Interval = 0R
        ChartArea15.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Minutes
        ChartArea15.AxisX.MajorTickMark.Enabled = False
        ChartArea15.AxisX.ScaleBreakStyle.LineColor = System.Drawing.Color.DimGray
        ChartArea15.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea15.AxisY.LabelAutoFitMaxFontSize = 7
        ChartArea15.AxisY.LabelAutoFitMinFontSize = 7
        ChartArea15.AxisY.LineColor = System.Drawing.Color.DimGray
        ChartArea15.BackColor = System.Drawing.Color.Transparent
        ChartArea15.BorderColor = System.Drawing.Color.Silver
        ChartArea15.BorderWidth = 0
        ChartArea15.Name = "ChartArea1"
        ChartArea15.ShadowColor = System.Drawing.Color.Transparent
        Me.Chart1.ChartAreas.Add(ChartArea15)
        resources.ApplyResources(Me.Chart1, "Chart1")
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Berry
        Series69.BorderWidth = 3
        Series69.ChartArea = "ChartArea1"
        Series69.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series69.Color = System.Drawing.Color.Red
        Series69.Name = "T5"
        Series69.ShadowColor = System.Drawing.Color.Silver
        Series69.ShadowOffset = 3
        Series73.BorderWidth = 3
        Series73.ChartArea = "ChartArea1"
        Series73.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series73.Color = System.Drawing.Color.Green
        Series73.Name = "T5_2"
        Series73.ShadowColor = System.Drawing.Color.Silver
        Series73.ShadowOffset = 3
        Series77.BorderWidth = 3
        Series77.ChartArea = "ChartArea1"
        Series77.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series77.Color = System.Drawing.Color.Blue
        Series77.Name = "T5_3"
        Series77.ShadowColor = System.Drawing.Color.Silver
        Series77.ShadowOffset = 3
        Series81.BorderWidth = 3
        Series81.ChartArea = "ChartArea1"
        Series81.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series81.Color = System.Drawing.Color.Gold
        Series81.Name = "T5_4"
        Series81.ShadowColor = System.Drawing.Color.Silver
        Series81.ShadowOffset = 3
        Me.Chart1.Series.Add(Series69)
        Me.Chart1.Series.Add(Series73)
        Me.Chart1.Series.Add(Series77)
        Me.Chart1.Series.Add(Series81)
        '
        'RichTextBox1
        '
        resources.ApplyResources(Me.RichTextBox1, "RichTextBox1")
        Me.RichTextBox1.Name = "RichTextBox1"
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Maximum = 830
        Me.ProgressBar1.Minimum = 50
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Value = 50
        '
        'Button60
        '
        resources.ApplyResources(Me.Button60, "Button60")
        Me.Button60.Name = "Button60"
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Chart4
        '
        Me.Chart4.BackColor = System.Drawing.Color.Transparent
        Me.Chart4.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.VerticalCenter
        Me.Chart4.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea16.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea16.AxisX.IsLabelAutoFit = False
        ChartArea16.AxisX.LabelAutoFitMinFontSize = 10
        ChartArea16.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea16.AxisX.Title = "Wavelength [nm]"
        ChartArea16.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea16.AxisY.LabelStyle.Enabled = False
        ChartArea16.Name = "ChartArea1"
        ChartArea16.ShadowOffset = 3
        Me.Chart4.ChartAreas.Add(ChartArea16)
        resources.ApplyResources(Me.Chart4, "Chart4")
        Me.Chart4.Name = "Chart4"
        Series92.BackImage = "http://www.vendor.example/download/spek12a.jpg"
        Series92.BackImageTransparentColor = System.Drawing.Color.Transparent
        Series92.BorderColor = System.Drawing.Color.Transparent
        Series92.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        Series92.ChartArea = "ChartArea1"
        Series92.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.SplineArea
        Series92.Color = System.Drawing.Color.Transparent
        Series92.LabelBorderColor = System.Drawing.Color.Red
        Series92.LabelBorderWidth = 3
        Series92.Name = "spektrum"
        Series92.ShadowOffset = 2
        Me.Chart4.Series.Add(Series92)
        '
        'Button63
        '
        resources.ApplyResources(Me.Button63, "Button63")
        Me.Button63.Name = "Button63"
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button28
        '
        resources.ApplyResources(Me.Button28, "Button28")
        Me.Button28.Name = "Button28"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Chart2
        '
        Me.Chart2.BackColor = System.Drawing.Color.Transparent
        Me.Chart2.BackImageTransparentColor = System.Drawing.Color.White
        Me.Chart2.BackSecondaryColor = System.Drawing.Color.White
        Me.Chart2.BorderlineWidth = 0
        CustomLabel22.Text = "03:00"
        CustomLabel23.Text = "06:00"
        CustomLabel24.Text = "09:00"
        CustomLabel25.Text = "12:00"
        ChartArea9.AxisX.CustomLabels.Add(CustomLabel21)
        ChartArea9.AxisX.CustomLabels.Add(CustomLabel22)
        ChartArea9.AxisX.CustomLabels.Add(CustomLabel23)
        ChartArea9.AxisX.CustomLabels.Add(CustomLabel24)
        ChartArea9.AxisX.CustomLabels.Add(CustomLabel25)
        ChartArea9.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea9.AxisX.IsLabelAutoFit = False
        ChartArea9.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea9.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea9.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea9.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 5.0!)
        ChartArea9.AxisY.LabelAutoFitMaxFontSize = 7
        ChartArea9.AxisY.LabelAutoFitMinFontSize = 7
        ChartArea9.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea9.BackColor = System.Drawing.Color.Transparent
        ChartArea9.BorderWidth = 0
        ChartArea9.Name = "ChartArea1"
        ChartArea9.ShadowOffset = 5
        Me.Chart2.ChartAreas.Add(ChartArea9)
        resources.ApplyResources(Me.Chart2, "Chart2")
        Me.Chart2.Name = "Chart2"
        Series49.BorderWidth = 2
        Series49.ChartArea = "ChartArea1"
        Series49.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series49.Color = System.Drawing.Color.White
        Series49.Name = "white"
        Series49.ShadowOffset = 3
        Series50.BorderWidth = 2
        Series50.ChartArea = "ChartArea1"
        Series50.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series50.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Series50.Name = "blue1"
        Series50.ShadowOffset = 3
        Series51.BorderWidth = 2
        Series51.ChartArea = "ChartArea1"
        Series51.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series51.Color = System.Drawing.Color.Blue
        Series51.Name = "blue2"
        Series51.ShadowOffset = 3
        Series52.BorderWidth = 2
        Series52.ChartArea = "ChartArea1"
        Series52.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series52.Color = System.Drawing.Color.Cyan
        Series52.Name = "blue3"
        Series52.ShadowOffset = 3
        Series32.BorderWidth = 2
        Series32.ChartArea = "ChartArea1"
        Series32.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series32.Color = System.Drawing.Color.Purple
        Series32.Name = "uv"
        Series32.ShadowOffset = 3
        Series36.BorderWidth = 2
        Series36.ChartArea = "ChartArea1"
        Series36.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series36.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Series36.Name = "orange"
        Series36.ShadowOffset = 3
        Series38.BorderWidth = 2
        Series38.ChartArea = "ChartArea1"
        Series38.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series38.Color = System.Drawing.Color.Lime
        Series38.Name = "green"
        Series38.ShadowOffset = 3
        Series60.BorderWidth = 2
        Series60.ChartArea = "ChartArea1"
        Series60.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series60.Color = System.Drawing.Color.Red
        Series60.Name = "red"
        Series60.ShadowOffset = 3
        Me.Chart2.Series.Add(Series49)
        Me.Chart2.Series.Add(Series50)
        Me.Chart2.Series.Add(Series51)
        Me.Chart2.Series.Add(Series52)
        Me.Chart2.Series.Add(Series32)
        Me.Chart2.Series.Add(Series36)
        Me.Chart2.Series.Add(Series38)
        Me.Chart2.Series.Add(Series60)
        '
        'Button99
        '
        resources.ApplyResources(Me.Button99, "Button99")
        Me.Button99.Name = "Button99"
        Me.Button99.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.CheckBox17)
        Me.GroupBox21.Controls.Add(Me.CheckBox16)
        Me.GroupBox21.Controls.Add(Me.CheckBox15)
        Me.GroupBox21.Controls.Add(Me.CheckBox14)
        Me.GroupBox21.Controls.Add(Me.CheckBox13)
        Me.GroupBox21.Controls.Add(Me.CheckBox12)
        Me.GroupBox21.Controls.Add(Me.CheckBox11)
        Me.GroupBox21.Controls.Add(Me.CheckBox10)
        Me.GroupBox21.Controls.Add(Me.VTrackBar19)
        Me.GroupBox21.Controls.Add(Me.VTrackBar18)
        Me.GroupBox21.Controls.Add(Me.VTrackBar17)
        Me.GroupBox21.Controls.Add(Me.VTrackBar16)
        Me.GroupBox21.Controls.Add(Me.VTrackBar14)
        Me.GroupBox21.Controls.Add(Me.VTrackBar13)
        Me.GroupBox21.Controls.Add(Me.VTrackBar12)
        Me.GroupBox21.Controls.Add(Me.VTrackBar11)
        Me.GroupBox21.Controls.Add(Me.Label75)
        Me.GroupBox21.Controls.Add(Me.Label74)
        Me.GroupBox21.Controls.Add(Me.Label73)
        Me.GroupBox21.Controls.Add(Me.Label72)
        resources.ApplyResources(Me.GroupBox21, "GroupBox21")
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.TabStop = False
        '
        'CheckBox17
        '
        resources.ApplyResources(Me.CheckBox17, "CheckBox17")
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        resources.ApplyResources(Me.CheckBox16, "CheckBox16")
        Me.CheckBox16.Checked = True
        Me.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        resources.ApplyResources(Me.CheckBox15, "CheckBox15")
        Me.CheckBox15.Checked = True
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        resources.ApplyResources(Me.CheckBox14, "CheckBox14")
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        resources.ApplyResources(Me.CheckBox13, "CheckBox13")
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        resources.ApplyResources(Me.CheckBox12, "CheckBox12")
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        resources.ApplyResources(Me.CheckBox11, "CheckBox11")
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        resources.ApplyResources(Me.CheckBox10, "CheckBox10")
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'VTrackBar19
        '
        Me.VTrackBar19.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.VTrackBar19, "VTrackBar19")
        Me.VTrackBar19.Maximum = 250
        Me.VTrackBar19.Name = "VTrackBar19"
        Me.VTrackBar19.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar19.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar19.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar19.ThumbSize = New System.Drawing.Size(5, 10)
        Me.VTrackBar19.Value = 0
        Me.VTrackBar19.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar18
        '
        Me.VTrackBar18.BackColor = System.Drawing.Color.Lime
        resources.ApplyResources(Me.VTrackBar18, "VTrackBar18")
        Me.VTrackBar18.Maximum = 250
        Me.VTrackBar18.Name = "VTrackBar18"
        Me.VTrackBar18.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar18.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar18.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar18.ThumbSize = New System.Drawing.Size(5, 10)
        Me.VTrackBar18.Value = 0
        Me.VTrackBar18.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar17
        '
        Me.VTrackBar17.BackColor = System.Drawing.Color.BlueViolet
        resources.ApplyResources(Me.VTrackBar17, "VTrackBar17")
        Me.VTrackBar17.Maximum = 250
        Me.VTrackBar17.Name = "VTrackBar17"
        Me.VTrackBar17.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar17.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar17.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar17.ThumbSize = New System.Drawing.Size(5, 10)
        Me.VTrackBar17.Value = 0
        Me.VTrackBar17.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar16
        '
        Me.VTrackBar16.BackColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.VTrackBar16, "VTrackBar16")
        Me.VTrackBar16.Maximum = 250
        Me.VTrackBar16.Name = "VTrackBar16"
        Me.VTrackBar16.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar16.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar16.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar16.ThumbSize = New System.Drawing.Size(5, 10)
        Me.VTrackBar16.Value = 0
        Me.VTrackBar16.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar14
        '
        Me.VTrackBar14.BackColor = System.Drawing.Color.Blue
        Me.VTrackBar14.Controls.Add(Me.VTrackBar15)
        resources.ApplyResources(Me.VTrackBar14, "VTrackBar14")
        Me.VTrackBar14.Maximum = 250
        Me.VTrackBar14.Name = "VTrackBar14"
        Me.VTrackBar14.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar14.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar14.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar14.ThumbSize = New System.Drawing.Size(5, 10)
        Me.VTrackBar14.Value = 0
        Me.VTrackBar14.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar15
        '
        Me.VTrackBar15.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VTrackBar15, "VTrackBar15")
        Me.VTrackBar15.Name = "VTrackBar15"
        Me.VTrackBar15.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar15.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar15.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar15.Value = 0
        Me.VTrackBar15.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar13
        '
        Me.VTrackBar13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.VTrackBar13, "VTrackBar13")
        Me.VTrackBar13.Maximum = 250
        Me.VTrackBar13.Name = "VTrackBar13"
        Me.VTrackBar13.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar13.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar13.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar13.ThumbSize = New System.Drawing.Size(5, 10)
        Me.VTrackBar13.Value = 0
        Me.VTrackBar13.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar12
        '
        Me.VTrackBar12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.VTrackBar12, "VTrackBar12")
        Me.VTrackBar12.Maximum = 250
        Me.VTrackBar12.Name = "VTrackBar12"
        Me.VTrackBar12.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar12.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar12.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar12.ThumbSize = New System.Drawing.Size(5, 10)
        Me.VTrackBar12.Value = 0
        Me.VTrackBar12.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar11
        '
        Me.VTrackBar11.BackColor = System.Drawing.Color.Cyan
        resources.ApplyResources(Me.VTrackBar11, "VTrackBar11")
        Me.VTrackBar11.Maximum = 250
        Me.VTrackBar11.Name = "VTrackBar11"
        Me.VTrackBar11.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar11.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar11.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar11.ThumbSize = New System.Drawing.Size(5, 10)
        Me.VTrackBar11.Value = 0
        Me.VTrackBar11.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Name = "Label75"
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Name = "Label74"
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Name = "Label73"
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Name = "Label72"
        '
        'NumericUpDown9
        '
        resources.ApplyResources(Me.NumericUpDown9, "NumericUpDown9")
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown13
        '
        resources.ApplyResources(Me.NumericUpDown13, "NumericUpDown13")
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown12
        '
        resources.ApplyResources(Me.NumericUpDown12, "NumericUpDown12")
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown11
        '
        resources.ApplyResources(Me.NumericUpDown11, "NumericUpDown11")
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown10
        '
        resources.ApplyResources(Me.NumericUpDown10, "NumericUpDown10")
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown8
        '
        resources.ApplyResources(Me.NumericUpDown8, "NumericUpDown8")
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'GroupBox25
        '
        Me.GroupBox25.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox25.Controls.Add(Me.CheckBox5)
        Me.GroupBox25.Controls.Add(Me.Button34)
        Me.GroupBox25.Controls.Add(Me.Button24)
        resources.ApplyResources(Me.GroupBox25, "GroupBox25")
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.TabStop = False
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Button34
        '
        resources.ApplyResources(Me.Button34, "Button34")
        Me.Button34.Name = "Button34"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button24
        '
        resources.ApplyResources(Me.Button24, "Button24")
        Me.Button24.Name = "Button24"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'RichTextBox2
        '
        resources.ApplyResources(Me.RichTextBox2, "RichTextBox2")
        Me.RichTextBox2.Name = "RichTextBox2"
        '
        'GroupBox22
        '
        Me.GroupBox22.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox22.Controls.Add(Me.Button75)
        Me.GroupBox22.Controls.Add(Me.VCheckBox7)
        Me.GroupBox22.Controls.Add(Me.Button53)
        Me.GroupBox22.Controls.Add(Me.Button54)
        Me.GroupBox22.Controls.Add(Me.Button55)
        Me.GroupBox22.Controls.Add(Me.Button56)
        Me.GroupBox22.Controls.Add(Me.Button57)
        resources.ApplyResources(Me.GroupBox22, "GroupBox22")
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.TabStop = False
        '
        'Button75
        '
        resources.ApplyResources(Me.Button75, "Button75")
        Me.Button75.Name = "Button75"
        Me.Button75.UseVisualStyleBackColor = True
        '
        'VCheckBox7
        '
        Me.VCheckBox7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VCheckBox7, "VCheckBox7")
        Me.VCheckBox7.Name = "VCheckBox7"
        Me.VCheckBox7.UseVisualStyleBackColor = False
        Me.VCheckBox7.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'Button53
        '
        resources.ApplyResources(Me.Button53, "Button53")
        Me.Button53.Name = "Button53"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button54
        '
        resources.ApplyResources(Me.Button54, "Button54")
        Me.Button54.Name = "Button54"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button55
        '
        resources.ApplyResources(Me.Button55, "Button55")
        Me.Button55.Name = "Button55"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button56
        '
        resources.ApplyResources(Me.Button56, "Button56")
        Me.Button56.Name = "Button56"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button57
        '
        resources.ApplyResources(Me.Button57, "Button57")
        Me.Button57.Name = "Button57"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox13.Controls.Add(Me.GroupBox14)
        Me.GroupBox13.Controls.Add(Me.GroupBox15)
        resources.ApplyResources(Me.GroupBox13, "GroupBox13")
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label53)
        Me.GroupBox14.Controls.Add(Me.Label51)
        Me.GroupBox14.Controls.Add(Me.Label55)
        Me.GroupBox14.Controls.Add(Me.Label54)
        Me.GroupBox14.Controls.Add(Me.Label52)
        Me.GroupBox14.Controls.Add(Me.Label50)
        resources.ApplyResources(Me.GroupBox14, "GroupBox14")
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabStop = False
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.PictureBox2)
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Controls.Add(Me.Button14)
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.ComboBox2)
        Me.GroupBox12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        '
        'Button14
        '
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.Name = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {resources.GetString("ComboBox2.Items"), resources.GetString("ComboBox2.Items1"), resources.GetString("ComboBox2.Items2"), resources.GetString("ComboBox2.Items3")})
        Me.ComboBox2.Name = "ComboBox2"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox11.Controls.Add(Me.CheckBox31)
        Me.GroupBox11.Controls.Add(Me.Label5)
        Me.GroupBox11.Controls.Add(Me.Button4)
        Me.GroupBox11.Controls.Add(Me.DateTimePicker5)
        Me.GroupBox11.Controls.Add(Me.CheckBox2)
        Me.GroupBox11.Controls.Add(Me.Button17)
        Me.GroupBox11.Controls.Add(Me.Label13)
        Me.GroupBox11.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox11.Controls.Add(Me.CheckBox7)
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'CheckBox31
        '
        resources.ApplyResources(Me.CheckBox31, "CheckBox31")
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox23.Controls.Add(Me.PictureBox8)
        Me.GroupBox23.Controls.Add(Me.Label88)
        Me.GroupBox23.Controls.Add(Me.Button32)
        Me.GroupBox23.Controls.Add(Me.ListBox2)
        Me.GroupBox23.Controls.Add(Me.Label84)
        Me.GroupBox23.Controls.Add(Me.VCheckBox8)
        Me.GroupBox23.Controls.Add(Me.Label85)
        Me.GroupBox23.Controls.Add(Me.Label86)
        resources.ApplyResources(Me.GroupBox23, "GroupBox23")
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.TabStop = False
        '
        'PictureBox8
        '
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        '
        'Button32
        '
        resources.ApplyResources(Me.Button32, "Button32")
        Me.Button32.Name = "Button32"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ListBox2, "ListBox2")
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Items.AddRange(New Object() {resources.GetString("ListBox2.Items"), resources.GetString("ListBox2.Items1"), resources.GetString("ListBox2.Items2"), resources.GetString("ListBox2.Items3"), resources.GetString("ListBox2.Items4"), resources.GetString("ListBox2.Items5"), resources.GetString("ListBox2.Items6"), resources.GetString("ListBox2.Items7")})
        Me.ListBox2.Name = "ListBox2"
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PictureBox10)
        Me.GroupBox1.Controls.Add(Me.Label82)
        Me.GroupBox1.Controls.Add(Me.VNumericUpDown7)
        Me.GroupBox1.Controls.Add(Me.VNumericUpDown6)
        Me.GroupBox1.Controls.Add(Me.VNumericUpDown5)
        Me.GroupBox1.Controls.Add(Me.VNumericUpDown4)
        Me.GroupBox1.Controls.Add(Me.VNumericUpDown3)
        Me.GroupBox1.Controls.Add(Me.VNumericUpDown2)
        Me.GroupBox1.Controls.Add(Me.VNumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.Button58)
        Me.GroupBox1.Controls.Add(Me.Button52)
        Me.GroupBox1.Controls.Add(Me.Label80)
        Me.GroupBox1.Controls.Add(Me.Label77)
        Me.GroupBox1.Controls.Add(Me.Label79)
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.GroupBox1.Controls.Add(Me.Label81)
        Me.GroupBox1.Controls.Add(Me.Label78)
        Me.GroupBox1.Controls.Add(Me.Label44)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'PictureBox10
        '
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.TabStop = False
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        '
        'VNumericUpDown7
        '
        Me.VNumericUpDown7.BackColor = System.Drawing.Color.White
        Me.VNumericUpDown7.DropDownArrowBackgroundEnabled = True
        Me.VNumericUpDown7.EnableBorderHighlight = False
        resources.ApplyResources(Me.VNumericUpDown7, "VNumericUpDown7")
        Me.VNumericUpDown7.Maximum = 5
        Me.VNumericUpDown7.MaxLength = 32767
        Me.VNumericUpDown7.Minimum = -5
        Me.VNumericUpDown7.Name = "VNumericUpDown7"
        Me.VNumericUpDown7.OverrideBackColor = System.Drawing.Color.White
        Me.VNumericUpDown7.OverrideBorderColor = System.Drawing.Color.Gray
        Me.VNumericUpDown7.OverrideFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VNumericUpDown7.OverrideForeColor = System.Drawing.Color.Black
        Me.VNumericUpDown7.UseThemeForeColor = True
        Me.VNumericUpDown7.Value = -5
        Me.VNumericUpDown7.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VNumericUpDown6
        '
        Me.VNumericUpDown6.BackColor = System.Drawing.Color.White
        Me.VNumericUpDown6.DropDownArrowBackgroundEnabled = True
        Me.VNumericUpDown6.EnableBorderHighlight = False
        resources.ApplyResources(Me.VNumericUpDown6, "VNumericUpDown6")
        Me.VNumericUpDown6.Maximum = 5
        Me.VNumericUpDown6.MaxLength = 32767
        Me.VNumericUpDown6.Minimum = -5
        Me.VNumericUpDown6.Name = "VNumericUpDown6"
        Me.VNumericUpDown6.OverrideBackColor = System.Drawing.Color.White
        Me.VNumericUpDown6.OverrideBorderColor = System.Drawing.Color.Gray
        Me.VNumericUpDown6.OverrideFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VNumericUpDown6.OverrideForeColor = System.Drawing.Color.Black
        Me.VNumericUpDown6.UseThemeForeColor = True
        Me.VNumericUpDown6.Value = -5
        Me.VNumericUpDown6.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VNumericUpDown5
        '
        Me.VNumericUpDown5.BackColor = System.Drawing.Color.White
        Me.VNumericUpDown5.DropDownArrowBackgroundEnabled = True
        Me.VNumericUpDown5.EnableBorderHighlight = False
        resources.ApplyResources(Me.VNumericUpDown5, "VNumericUpDown5")
        Me.VNumericUpDown5.Maximum = 5
        Me.VNumericUpDown5.MaxLength = 32767
        Me.VNumericUpDown5.Minimum = -5
        Me.VNumericUpDown5.Name = "VNumericUpDown5"
        Me.VNumericUpDown5.OverrideBackColor = System.Drawing.Color.White
        Me.VNumericUpDown5.OverrideBorderColor = System.Drawing.Color.Gray
        Me.VNumericUpDown5.OverrideFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VNumericUpDown5.OverrideForeColor = System.Drawing.Color.Black
        Me.VNumericUpDown5.UseThemeForeColor = True
        Me.VNumericUpDown5.Value = -5
        Me.VNumericUpDown5.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VNumericUpDown4
        '
        Me.VNumericUpDown4.BackColor = System.Drawing.Color.White
        Me.VNumericUpDown4.DropDownArrowBackgroundEnabled = True
        Me.VNumericUpDown4.EnableBorderHighlight = False
        resources.ApplyResources(Me.VNumericUpDown4, "VNumericUpDown4")
        Me.VNumericUpDown4.Maximum = 5
        Me.VNumericUpDown4.MaxLength = 32767
        Me.VNumericUpDown4.Minimum = -5
        Me.VNumericUpDown4.Name = "VNumericUpDown4"
        Me.VNumericUpDown4.OverrideBackColor = System.Drawing.Color.White
        Me.VNumericUpDown4.OverrideBorderColor = System.Drawing.Color.Gray
        Me.VNumericUpDown4.OverrideFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VNumericUpDown4.OverrideForeColor = System.Drawing.Color.Black
        Me.VNumericUpDown4.UseThemeForeColor = True
        Me.VNumericUpDown4.Value = -5
        Me.VNumericUpDown4.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VNumericUpDown3
        '
        Me.VNumericUpDown3.BackColor = System.Drawing.Color.White
        Me.VNumericUpDown3.DropDownArrowBackgroundEnabled = True
        Me.VNumericUpDown3.EnableBorderHighlight = False
        resources.ApplyResources(Me.VNumericUpDown3, "VNumericUpDown3")
        Me.VNumericUpDown3.Maximum = 5
        Me.VNumericUpDown3.MaxLength = 32767
        Me.VNumericUpDown3.Minimum = -5
        Me.VNumericUpDown3.Name = "VNumericUpDown3"
        Me.VNumericUpDown3.OverrideBackColor = System.Drawing.Color.White
        Me.VNumericUpDown3.OverrideBorderColor = System.Drawing.Color.Gray
        Me.VNumericUpDown3.OverrideFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VNumericUpDown3.OverrideForeColor = System.Drawing.Color.Black
        Me.VNumericUpDown3.UseThemeForeColor = True
        Me.VNumericUpDown3.Value = -5
        Me.VNumericUpDown3.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VNumericUpDown2
        '
        Me.VNumericUpDown2.BackColor = System.Drawing.Color.White
        Me.VNumericUpDown2.DropDownArrowBackgroundEnabled = True
        Me.VNumericUpDown2.EnableBorderHighlight = False
        resources.ApplyResources(Me.VNumericUpDown2, "VNumericUpDown2")
        Me.VNumericUpDown2.Maximum = 5
        Me.VNumericUpDown2.MaxLength = 32767
        Me.VNumericUpDown2.Minimum = -5
        Me.VNumericUpDown2.Name = "VNumericUpDown2"
        Me.VNumericUpDown2.OverrideBackColor = System.Drawing.Color.White
        Me.VNumericUpDown2.OverrideBorderColor = System.Drawing.Color.Gray
        Me.VNumericUpDown2.OverrideFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VNumericUpDown2.OverrideForeColor = System.Drawing.Color.Black
        Me.VNumericUpDown2.UseThemeForeColor = True
        Me.VNumericUpDown2.Value = -5
        Me.VNumericUpDown2.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VNumericUpDown1
        '
        Me.VNumericUpDown1.BackColor = System.Drawing.Color.White
        Me.VNumericUpDown1.DropDownArrowBackgroundEnabled = True
        Me.VNumericUpDown1.EnableBorderHighlight = False
        resources.ApplyResources(Me.VNumericUpDown1, "VNumericUpDown1")
        Me.VNumericUpDown1.Maximum = 5
        Me.VNumericUpDown1.MaxLength = 32767
        Me.VNumericUpDown1.Minimum = -5
        Me.VNumericUpDown1.Name = "VNumericUpDown1"
        Me.VNumericUpDown1.OverrideBackColor = System.Drawing.Color.White
        Me.VNumericUpDown1.OverrideBorderColor = System.Drawing.Color.Gray
        Me.VNumericUpDown1.OverrideFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VNumericUpDown1.OverrideForeColor = System.Drawing.Color.Black
        Me.VNumericUpDown1.UseThemeForeColor = True
        Me.VNumericUpDown1.Value = -5
        Me.VNumericUpDown1.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'Button58
        '
        resources.ApplyResources(Me.Button58, "Button58")
        Me.Button58.Name = "Button58"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button52
        '
        resources.ApplyResources(Me.Button52, "Button52")
        Me.Button52.Name = "Button52"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'GroupBox33
        '
        Me.GroupBox33.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox33.Controls.Add(Me.Button74)
        Me.GroupBox33.Controls.Add(Me.Button73)
        Me.GroupBox33.Controls.Add(Me.PictureBox5)
        Me.GroupBox33.Controls.Add(Me.VCheckBox1)
        resources.ApplyResources(Me.GroupBox33, "GroupBox33")
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.TabStop = False
        '
        'Button74
        '
        resources.ApplyResources(Me.Button74, "Button74")
        Me.Button74.Name = "Button74"
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Button73
        '
        resources.ApplyResources(Me.Button73, "Button73")
        Me.Button73.Name = "Button73"
        Me.Button73.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.ComboBox5)
        Me.GroupBox32.Controls.Add(Me.NumericUpDown22)
        Me.GroupBox32.Controls.Add(Me.Button72)
        Me.GroupBox32.Controls.Add(Me.PictureBox14)
        Me.GroupBox32.Controls.Add(Me.Button71)
        Me.GroupBox32.Controls.Add(Me.Button70)
        Me.GroupBox32.Controls.Add(Me.Label99)
        Me.GroupBox32.Controls.Add(Me.Label98)
        Me.GroupBox32.Controls.Add(Me.Label97)
        Me.GroupBox32.Controls.Add(Me.PictureBox17)
        Me.GroupBox32.Controls.Add(Me.PictureBox15)
        Me.GroupBox32.Controls.Add(Me.TrackBar2)
        Me.GroupBox32.Controls.Add(Me.VCheckBox2)
        Me.GroupBox32.Controls.Add(Me.Label96)
        Me.GroupBox32.Controls.Add(Me.Label39)
        Me.GroupBox32.Controls.Add(Me.PictureBox16)
        Me.GroupBox32.Controls.Add(Me.PictureBox13)
        Me.GroupBox32.Controls.Add(Me.TrackBar1)
        resources.ApplyResources(Me.GroupBox32, "GroupBox32")
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.TabStop = False
        '
        'ComboBox5
        '
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {resources.GetString("ComboBox5.Items"), resources.GetString("ComboBox5.Items1"), resources.GetString("ComboBox5.Items2")})
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Button72
        '
        resources.ApplyResources(Me.Button72, "Button72")
        Me.Button72.Name = "Button72"
        Me.Button72.UseVisualStyleBackColor = True
        '
        'PictureBox14
        '
        resources.ApplyResources(Me.PictureBox14, "PictureBox14")
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.TabStop = False
        '
        'Button71
        '
        resources.ApplyResources(Me.Button71, "Button71")
        Me.Button71.Name = "Button71"
        Me.Button71.UseVisualStyleBackColor = True
        '
        'Button70
        '
        resources.ApplyResources(Me.Button70, "Button70")
        Me.Button70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button70.Name = "Button70"
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Label99
        '
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        '
        'Label98
        '
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.Name = "Label98"
        '
        'Label97
        '
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        '
        'PictureBox17
        '
        resources.ApplyResources(Me.PictureBox17, "PictureBox17")
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.TabStop = False
        '
        'PictureBox15
        '
        resources.ApplyResources(Me.PictureBox15, "PictureBox15")
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.TabStop = False
        '
        'TrackBar2
        '
        resources.ApplyResources(Me.TrackBar2, "TrackBar2")
        Me.TrackBar2.Maximum = 100
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.TickFrequency = 10
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label96
        '
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'PictureBox16
        '
        resources.ApplyResources(Me.PictureBox16, "PictureBox16")
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.TabStop = False
        '
        'PictureBox13
        '
        resources.ApplyResources(Me.PictureBox13, "PictureBox13")
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.TabStop = False
        '
        'TrackBar1
        '
        resources.ApplyResources(Me.TrackBar1, "TrackBar1")
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.TickFrequency = 10
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Chart3
        '
        Me.Chart3.BackColor = System.Drawing.Color.Transparent
        Me.Chart3.BackSecondaryColor = System.Drawing.Color.White
        ChartArea2.Area3DStyle.LightStyle = System.Windows.Forms.DataVisualization.Charting.LightStyle.Realistic
        ChartArea2.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelAutoFitMinFontSize = 10
        ChartArea2.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea2.AxisX.Title = "Wavelength [nm]"
        ChartArea2.AxisY.LabelStyle.Enabled = False
        ChartArea2.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.HorizontalCenter
        ChartArea2.BackImageWrapMode = System.Windows.Forms.DataVisualization.Charting.ChartImageWrapMode.TileFlipX
        ChartArea2.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea2.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea2)
        resources.ApplyResources(Me.Chart3, "Chart3")
        Me.Chart3.Name = "Chart3"
        Series82.BackImage = "http://www.vendor.example/download/spek11.jpg"
        Series82.BackImageTransparentColor = System.Drawing.Color.Transparent
        Series82.BorderColor = System.Drawing.Color.Transparent
        Series82.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        Series82.ChartArea = "ChartArea1"
        Series82.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.SplineArea
        Series82.Color = System.Drawing.Color.Transparent
        Series82.LabelBorderColor = System.Drawing.Color.Red
        Series82.LabelBorderWidth = 3
        Series82.Name = "spektrum"
        Series82.ShadowOffset = 2
        Me.Chart3.Series.Add(Series82)
        '
        'VLabel16
        '
        Me.VLabel16.BackColor = System.Drawing.Color.Transparent
        Me.VLabel16.DisplayStyle = VIBlend.WinForms.Controls.LabelItemStyle.Picture
        Me.VLabel16.Ellipsis = False
        Me.VLabel16.ImageAlignment = System.Drawing.ContentAlignment.TopLeft
        resources.ApplyResources(Me.VLabel16, "VLabel16")
        Me.VLabel16.Multiline = True
        Me.VLabel16.Name = "VLabel16"
        Me.VLabel16.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.VLabel16.UseMnemonics = True
        Me.VLabel16.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VLabel13
        '
        Me.VLabel13.BackColor = System.Drawing.Color.Transparent
        Me.VLabel13.DisplayStyle = VIBlend.WinForms.Controls.LabelItemStyle.Picture
        Me.VLabel13.Ellipsis = False
        Me.VLabel13.ImageAlignment = System.Drawing.ContentAlignment.TopLeft
        resources.ApplyResources(Me.VLabel13, "VLabel13")
        Me.VLabel13.Multiline = True
        Me.VLabel13.Name = "VLabel13"
        Me.VLabel13.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.VLabel13.UseMnemonics = True
        Me.VLabel13.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VLabel12
        '
        Me.VLabel12.BackColor = System.Drawing.Color.Transparent
        Me.VLabel12.DisplayStyle = VIBlend.WinForms.Controls.LabelItemStyle.Picture
        Me.VLabel12.Ellipsis = False
        Me.VLabel12.ImageAlignment = System.Drawing.ContentAlignment.TopLeft
        resources.ApplyResources(Me.VLabel12, "VLabel12")
        Me.VLabel12.Multiline = True
        Me.VLabel12.Name = "VLabel12"
        Me.VLabel12.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.VLabel12.UseMnemonics = True
        Me.VLabel12.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VLabel9
        '
        Me.VLabel9.BackColor = System.Drawing.Color.Transparent
        Me.VLabel9.DisplayStyle = VIBlend.WinForms.Controls.LabelItemStyle.Picture
        Me.VLabel9.Ellipsis = False
        Me.VLabel9.ImageAlignment = System.Drawing.ContentAlignment.TopLeft
        resources.ApplyResources(Me.VLabel9, "VLabel9")
        Me.VLabel9.Multiline = True
        Me.VLabel9.Name = "VLabel9"
        Me.VLabel9.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.VLabel9.UseMnemonics = True
        Me.VLabel9.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label43.Name = "Label43"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label40.Name = "Label40"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Name = "Label38"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Name = "Label37"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Name = "Label23"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label16.Name = "Label16"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label14.Name = "Label14"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'Button40
        '
        resources.ApplyResources(Me.Button40, "Button40")
        Me.Button40.Name = "Button40"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button39
        '
        resources.ApplyResources(Me.Button39, "Button39")
        Me.Button39.Name = "Button39"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'VTrackBar10
        '
        Me.VTrackBar10.BackColor = System.Drawing.Color.Cyan
        resources.ApplyResources(Me.VTrackBar10, "VTrackBar10")
        Me.VTrackBar10.Name = "VTrackBar10"
        Me.VTrackBar10.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar10.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar10.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar10.RoundedCornersRadius = 5
        Me.VTrackBar10.Value = 100
        Me.VTrackBar10.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar9
        '
        Me.VTrackBar9.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.VTrackBar9, "VTrackBar9")
        Me.VTrackBar9.Maximum = 1
        Me.VTrackBar9.Name = "VTrackBar9"
        Me.VTrackBar9.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar9.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar9.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar9.RoundedCornersRadius = 5
        Me.VTrackBar9.ThumbSize = New System.Drawing.Size(20, 24)
        Me.VTrackBar9.Value = 1
        Me.VTrackBar9.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar8
        '
        Me.VTrackBar8.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.VTrackBar8, "VTrackBar8")
        Me.VTrackBar8.Maximum = 1
        Me.VTrackBar8.Name = "VTrackBar8"
        Me.VTrackBar8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar8.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar8.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar8.RoundedCornersRadius = 5
        Me.VTrackBar8.ThumbSize = New System.Drawing.Size(20, 24)
        Me.VTrackBar8.Value = 1
        Me.VTrackBar8.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar6
        '
        Me.VTrackBar6.BackColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.VTrackBar6, "VTrackBar6")
        Me.VTrackBar6.Name = "VTrackBar6"
        Me.VTrackBar6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar6.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar6.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar6.RoundedCornersRadius = 5
        Me.VTrackBar6.Value = 100
        Me.VTrackBar6.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar5
        '
        Me.VTrackBar5.BackColor = System.Drawing.Color.BlueViolet
        resources.ApplyResources(Me.VTrackBar5, "VTrackBar5")
        Me.VTrackBar5.Name = "VTrackBar5"
        Me.VTrackBar5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar5.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar5.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar5.RoundedCornersRadius = 5
        Me.VTrackBar5.Value = 100
        Me.VTrackBar5.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar4
        '
        Me.VTrackBar4.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.VTrackBar4, "VTrackBar4")
        Me.VTrackBar4.Maximum = 1
        Me.VTrackBar4.Name = "VTrackBar4"
        Me.VTrackBar4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar4.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar4.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar4.RoundedCornersRadius = 5
        Me.VTrackBar4.ThumbSize = New System.Drawing.Size(20, 24)
        Me.VTrackBar4.Value = 1
        Me.VTrackBar4.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar2
        '
        Me.VTrackBar2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.VTrackBar2, "VTrackBar2")
        Me.VTrackBar2.Name = "VTrackBar2"
        Me.VTrackBar2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar2.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar2.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar2.RoundedCornersRadius = 5
        Me.VTrackBar2.Value = 100
        Me.VTrackBar2.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'Button20
        '
        resources.ApplyResources(Me.Button20, "Button20")
        Me.Button20.Name = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.Button80)
        Me.GroupBox38.Controls.Add(Me.Button79)
        resources.ApplyResources(Me.GroupBox38, "GroupBox38")
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.TabStop = False
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Chart5)
        Me.GroupBox36.Controls.Add(Me.CheckBox26)
        Me.GroupBox36.Controls.Add(Me.CheckBox19)
        Me.GroupBox36.Controls.Add(Me.CheckBox25)
        Me.GroupBox36.Controls.Add(Me.CheckBox20)
        Me.GroupBox36.Controls.Add(Me.CheckBox24)
        Me.GroupBox36.Controls.Add(Me.CheckBox21)
        Me.GroupBox36.Controls.Add(Me.CheckBox23)
        Me.GroupBox36.Controls.Add(Me.CheckBox22)
        resources.ApplyResources(Me.GroupBox36, "GroupBox36")
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.TabStop = False
        '
        'Chart5
        '
        Me.Chart5.BackColor = System.Drawing.Color.Transparent
        Me.Chart5.BackImageTransparentColor = System.Drawing.Color.White
        Me.Chart5.BackSecondaryColor = System.Drawing.Color.Silver
        Me.Chart5.BorderlineWidth = 0
        ChartArea3.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea3.AxisX.IsLabelAutoFit = False
        ChartArea3.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea3.AxisX.LabelAutoFitMinFontSize = 8
        ChartArea3.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea3.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea3.AxisX.MajorTickMark.Interval = 0R
        ChartArea3.AxisX.MinorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea3.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 5.0!)
        ChartArea3.AxisY.LabelAutoFitMaxFontSize = 7
        ChartArea3.AxisY.LabelAutoFitMinFontSize = 7
        ChartArea3.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea3.AxisY.MaximumAutoSize = 100.0!
        ChartArea3.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea3.BackColor = System.Drawing.Color.Gainsboro
        ChartArea3.BorderColor = System.Drawing.Color.DimGray
        ChartArea3.BorderWidth = 0
        ChartArea3.Name = "ChartArea1"
        ChartArea3.ShadowOffset = 3
        Me.Chart5.ChartAreas.Add(ChartArea3)
        resources.ApplyResources(Me.Chart5, "Chart5")
        Me.Chart5.Name = "Chart5"
        Series79.BorderWidth = 2
        Series79.ChartArea = "ChartArea1"
        Series79.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series79.Color = System.Drawing.Color.White
        Series79.Name = "white"
        Series79.ShadowOffset = 3
        Series70.BorderWidth = 2
        Series70.ChartArea = "ChartArea1"
        Series70.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series70.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Series70.Name = "blue1"
        Series70.ShadowOffset = 3
        Series71.BorderWidth = 2
        Series71.ChartArea = "ChartArea1"
        Series71.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series71.Color = System.Drawing.Color.Blue
        Series71.Name = "blue2"
        Series71.ShadowOffset = 3
        Series72.BorderWidth = 2
        Series72.ChartArea = "ChartArea1"
        Series72.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series72.Color = System.Drawing.Color.Cyan
        Series72.Name = "blue3"
        Series72.ShadowOffset = 3
        Series74.BorderWidth = 2
        Series74.ChartArea = "ChartArea1"
        Series74.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series74.Color = System.Drawing.Color.Purple
        Series74.Name = "uv"
        Series74.ShadowOffset = 3
        Series75.BorderWidth = 2
        Series75.ChartArea = "ChartArea1"
        Series75.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series75.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Series75.Name = "orange"
        Series75.ShadowOffset = 3
        Series76.BorderWidth = 2
        Series76.ChartArea = "ChartArea1"
        Series76.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series76.Color = System.Drawing.Color.Lime
        Series76.Name = "green"
        Series76.ShadowOffset = 3
        Series78.BorderWidth = 2
        Series78.ChartArea = "ChartArea1"
        Series78.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series78.Color = System.Drawing.Color.Red
        Series78.Name = "red"
        Series78.ShadowOffset = 3
        Me.Chart5.Series.Add(Series79)
        Me.Chart5.Series.Add(Series70)
        Me.Chart5.Series.Add(Series71)
        Me.Chart5.Series.Add(Series72)
        Me.Chart5.Series.Add(Series74)
        Me.Chart5.Series.Add(Series75)
        Me.Chart5.Series.Add(Series76)
        Me.Chart5.Series.Add(Series78)
        '
        'CheckBox26
        '
        resources.ApplyResources(Me.CheckBox26, "CheckBox26")
        Me.CheckBox26.Checked = True
        Me.CheckBox26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        resources.ApplyResources(Me.CheckBox19, "CheckBox19")
        Me.CheckBox19.Checked = True
        Me.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        resources.ApplyResources(Me.CheckBox25, "CheckBox25")
        Me.CheckBox25.Checked = True
        Me.CheckBox25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        resources.ApplyResources(Me.CheckBox20, "CheckBox20")
        Me.CheckBox20.Checked = True
        Me.CheckBox20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        resources.ApplyResources(Me.CheckBox24, "CheckBox24")
        Me.CheckBox24.Checked = True
        Me.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        resources.ApplyResources(Me.CheckBox21, "CheckBox21")
        Me.CheckBox21.Checked = True
        Me.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        resources.ApplyResources(Me.CheckBox23, "CheckBox23")
        Me.CheckBox23.Checked = True
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        resources.ApplyResources(Me.CheckBox22, "CheckBox22")
        Me.CheckBox22.Checked = True
        Me.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'Chart6
        '
        Me.Chart6.BackColor = System.Drawing.Color.Transparent
        Me.Chart6.BackSecondaryColor = System.Drawing.Color.White
        ChartArea1.Area3DStyle.LightStyle = System.Windows.Forms.DataVisualization.Charting.LightStyle.Realistic
        ChartArea1.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelAutoFitMinFontSize = 10
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ChartArea1.AxisX.Title = "Wavelength [nm]"
        ChartArea1.AxisY.LabelStyle.Enabled = False
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.HorizontalCenter
        ChartArea1.BackImageWrapMode = System.Windows.Forms.DataVisualization.Charting.ChartImageWrapMode.TileFlipX
        ChartArea1.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea1.Name = "spektrum"
        Me.Chart6.ChartAreas.Add(ChartArea1)
        resources.ApplyResources(Me.Chart6, "Chart6")
        Me.Chart6.Name = "Chart6"
        Series80.BackImage = "http://www.vendor.example/download/spek11.jpg"
        Series80.BackImageTransparentColor = System.Drawing.Color.Transparent
        Series80.BorderColor = System.Drawing.Color.Transparent
        Series80.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        Series80.ChartArea = "spektrum"
        Series80.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.SplineArea
        Series80.Color = System.Drawing.Color.Transparent
        Series80.LabelBorderColor = System.Drawing.Color.Red
        Series80.LabelBorderWidth = 3
        Series80.Name = "spektrum"
        Series80.ShadowOffset = 2
        Me.Chart6.Series.Add(Series80)
        '
        'ListBox3
        '
        resources.ApplyResources(Me.ListBox3, "ListBox3")
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Name = "ListBox3"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.VProgressBar2)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'VProgressBar2
        '
        Me.VProgressBar2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VProgressBar2, "VProgressBar2")
        Me.VProgressBar2.Name = "VProgressBar2"
        Me.VProgressBar2.ProgressBarFillStyle = VIBlend.WinForms.Controls.vProgressBar.vProgressBarFillStyle.Horizontal
        Me.VProgressBar2.RoundedCornersMask = CType(15, Byte)
        Me.VProgressBar2.Value = 0
        Me.VProgressBar2.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.OFFICE2010BLACK
        '
        'GroupBox29
        '
        Me.GroupBox29.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox29.Controls.Add(Me.Button65)
        Me.GroupBox29.Controls.Add(Me.Button64)
        Me.GroupBox29.Controls.Add(Me.CheckBox9)
        Me.GroupBox29.Controls.Add(Me.Label92)
        Me.GroupBox29.Controls.Add(Me.Label91)
        Me.GroupBox29.Controls.Add(Me.DateTimePicker11)
        Me.GroupBox29.Controls.Add(Me.DateTimePicker10)
        resources.ApplyResources(Me.GroupBox29, "GroupBox29")
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.TabStop = False
        '
        'Button65
        '
        resources.ApplyResources(Me.Button65, "Button65")
        Me.Button65.Name = "Button65"
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button64
        '
        resources.ApplyResources(Me.Button64, "Button64")
        Me.Button64.Name = "Button64"
        Me.Button64.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        resources.ApplyResources(Me.CheckBox9, "CheckBox9")
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Name = "Label92"
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Name = "Label91"
        '
        'DateTimePicker11
        '
        resources.ApplyResources(Me.DateTimePicker11, "DateTimePicker11")
        Me.DateTimePicker11.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker11.Name = "DateTimePicker11"
        Me.DateTimePicker11.ShowUpDown = True
        Me.DateTimePicker11.Value = New Date(2012, 7, 13, 6, 0, 0, 0)
        '
        'DateTimePicker10
        '
        resources.ApplyResources(Me.DateTimePicker10, "DateTimePicker10")
        Me.DateTimePicker10.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker10.Name = "DateTimePicker10"
        Me.DateTimePicker10.ShowUpDown = True
        Me.DateTimePicker10.Value = New Date(2012, 7, 13, 22, 0, 0, 0)
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox18.Controls.Add(Me.Button50)
        Me.GroupBox18.Controls.Add(Me.ComboBox3)
        resources.ApplyResources(Me.GroupBox18, "GroupBox18")
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.TabStop = False
        '
        'Button50
        '
        resources.ApplyResources(Me.Button50, "Button50")
        Me.Button50.Name = "Button50"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {resources.GetString("ComboBox3.Items"), resources.GetString("ComboBox3.Items1"), resources.GetString("ComboBox3.Items2"), resources.GetString("ComboBox3.Items3")})
        Me.ComboBox3.Name = "ComboBox3"
        '
        'RichTextBox5
        '
        resources.ApplyResources(Me.RichTextBox5, "RichTextBox5")
        Me.RichTextBox5.Name = "RichTextBox5"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.TextBox7)
        Me.GroupBox35.Controls.Add(Me.Label105)
        Me.GroupBox35.Controls.Add(Me.TextBox6)
        Me.GroupBox35.Controls.Add(Me.ListBox4)
        Me.GroupBox35.Controls.Add(Me.Label104)
        Me.GroupBox35.Controls.Add(Me.Label103)
        Me.GroupBox35.Controls.Add(Me.TextBox5)
        Me.GroupBox35.Controls.Add(Me.VTextBox7)
        Me.GroupBox35.Controls.Add(Me.VButton2)
        Me.GroupBox35.Controls.Add(Me.VTextBox6)
        resources.ApplyResources(Me.GroupBox35, "GroupBox35")
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.TabStop = False
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        '
        'Label105
        '
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.Name = "Label105"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        resources.ApplyResources(Me.ListBox4, "ListBox4")
        Me.ListBox4.Items.AddRange(New Object() {resources.GetString("ListBox4.Items"), resources.GetString("ListBox4.Items1")})
        Me.ListBox4.Name = "ListBox4"
        '
        'Label104
        '
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.Name = "Label104"
        '
        'Label103
        '
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.Name = "Label103"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        '
        'VTextBox7
        '
        Me.VTextBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VTextBox7.BoundsOffset = New System.Drawing.Size(1, 1)
        Me.VTextBox7.ControlBorderColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.VTextBox7.DefaultText = "your email address"
        Me.VTextBox7.DefaultTextFont = New System.Drawing.Font("Square721 BT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        resources.ApplyResources(Me.VTextBox7, "VTextBox7")
        Me.VTextBox7.MaxLength = 32767
        Me.VTextBox7.Name = "VTextBox7"
        Me.VTextBox7.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VTextBox7.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.VTextBox7.SelectionLength = 0
        Me.VTextBox7.SelectionStart = 0
        Me.VTextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.VTextBox7.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VButton2
        '
        Me.VButton2.AllowAnimations = True
        Me.VButton2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VButton2, "VButton2")
        Me.VButton2.Name = "VButton2"
        Me.VButton2.RoundedCornersMask = CType(15, Byte)
        Me.VButton2.UseVisualStyleBackColor = False
        Me.VButton2.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTextBox6
        '
        Me.VTextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VTextBox6.BoundsOffset = New System.Drawing.Size(1, 1)
        Me.VTextBox6.ControlBorderColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.VTextBox6.DefaultText = "Subject ..."
        Me.VTextBox6.DefaultTextFont = New System.Drawing.Font("Square721 BT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        resources.ApplyResources(Me.VTextBox6, "VTextBox6")
        Me.VTextBox6.MaxLength = 32767
        Me.VTextBox6.Name = "VTextBox6"
        Me.VTextBox6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VTextBox6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.VTextBox6.SelectionLength = 0
        Me.VTextBox6.SelectionStart = 0
        Me.VTextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.VTextBox6.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'Button22
        '
        resources.ApplyResources(Me.Button22, "Button22")
        Me.Button22.Name = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'VButton1
        '
        Me.VButton1.AllowAnimations = True
        Me.VButton1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VButton1, "VButton1")
        Me.VButton1.Name = "VButton1"
        Me.VButton1.RoundedCornersMask = CType(15, Byte)
        Me.VButton1.UseVisualStyleBackColor = False
        Me.VButton1.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Button27)
        Me.GroupBox28.Controls.Add(Me.MaskedTextBox1)
        Me.GroupBox28.Controls.Add(Me.Button25)
        Me.GroupBox28.Controls.Add(Me.Button78)
        Me.GroupBox28.Controls.Add(Me.Button59)
        Me.GroupBox28.Controls.Add(Me.Button23)
        Me.GroupBox28.Controls.Add(Me.Button49)
        Me.GroupBox28.Controls.Add(Me.Button1)
        Me.GroupBox28.Controls.Add(Me.Button26)
        resources.ApplyResources(Me.GroupBox28, "GroupBox28")
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.TabStop = False
        '
        'Button27
        '
        resources.ApplyResources(Me.Button27, "Button27")
        Me.Button27.Name = "Button27"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'MaskedTextBox1
        '
        resources.ApplyResources(Me.MaskedTextBox1, "MaskedTextBox1")
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        '
        'Button78
        '
        resources.ApplyResources(Me.Button78, "Button78")
        Me.Button78.Name = "Button78"
        Me.Button78.UseVisualStyleBackColor = True
        '
        'Button59
        '
        resources.ApplyResources(Me.Button59, "Button59")
        Me.Button59.Name = "Button59"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button49
        '
        resources.ApplyResources(Me.Button49, "Button49")
        Me.Button49.Name = "Button49"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox26.Controls.Add(Me.Label89)
        Me.GroupBox26.Controls.Add(Me.VProgressBar1a)
        resources.ApplyResources(Me.GroupBox26, "GroupBox26")
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.TabStop = False
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        '
        'VProgressBar1a
        '
        Me.VProgressBar1a.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VProgressBar1a, "VProgressBar1a")
        Me.VProgressBar1a.Name = "VProgressBar1a"
        Me.VProgressBar1a.ProgressBarFillStyle = VIBlend.WinForms.Controls.vProgressBar.vProgressBarFillStyle.Horizontal
        Me.VProgressBar1a.RoundedCornersMask = CType(15, Byte)
        Me.VProgressBar1a.Value = 0
        Me.VProgressBar1a.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'GroupBox24
        '
        Me.GroupBox24.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox24.Controls.Add(Me.Label87)
        Me.GroupBox24.Controls.Add(Me.Label28)
        Me.GroupBox24.Controls.Add(Me.Label48)
        Me.GroupBox24.Controls.Add(Me.Label49)
        Me.GroupBox24.Controls.Add(Me.Label42)
        resources.ApplyResources(Me.GroupBox24, "GroupBox24")
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.TabStop = False
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 10000
        '
        'VProgressBar1
        '
        Me.VProgressBar1.AllowAnimations = True
        Me.VProgressBar1.BackColor = System.Drawing.Color.Gainsboro
        Me.VProgressBar1.IndicatorsCount = 8
        resources.ApplyResources(Me.VProgressBar1, "VProgressBar1")
        Me.VProgressBar1.Maximum = 100
        Me.VProgressBar1.Minimum = 0
        Me.VProgressBar1.Name = "VProgressBar1"
        Me.VProgressBar1.UseThemeBackground = False
        Me.VProgressBar1.Value = 0
        Me.VProgressBar1.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.OFFICE2010BLACK
        '
        'NotifyIcon1
        '
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Controls.Add(Me.ComboBox8)
        Me.TabPage1.Controls.Add(Me.Button31)
        Me.TabPage1.Controls.Add(Me.VGroupBox3)
        Me.TabPage1.Controls.Add(Me.VGroupBox2)
        Me.TabPage1.Name = "TabPage1"
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {resources.GetString("ComboBox8.Items"), resources.GetString("ComboBox8.Items1"), resources.GetString("ComboBox8.Items2"), resources.GetString("ComboBox8.Items3"), resources.GetString("ComboBox8.Items4"), resources.GetString("ComboBox8.Items5"), resources.GetString("ComboBox8.Items6"), resources.GetString("ComboBox8.Items7"), resources.GetString("ComboBox8.Items8")})
        resources.ApplyResources(Me.ComboBox8, "ComboBox8")
        Me.ComboBox8.Name = "ComboBox8"
        '
        'Button31
        '
        resources.ApplyResources(Me.Button31, "Button31")
        Me.Button31.Name = "Button31"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'VGroupBox3
        '
        Me.VGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.VGroupBox3.Controls.Add(Me.Label113)
        Me.VGroupBox3.Controls.Add(Me.Label112)
        Me.VGroupBox3.Controls.Add(Me.Label111)
        Me.VGroupBox3.Controls.Add(Me.Label106)
        Me.VGroupBox3.Controls.Add(Me.Label110)
        Me.VGroupBox3.Controls.Add(Me.Label107)
        Me.VGroupBox3.Controls.Add(Me.Label109)
        Me.VGroupBox3.Controls.Add(Me.Label108)
        resources.ApplyResources(Me.VGroupBox3, "VGroupBox3")
        Me.VGroupBox3.Name = "VGroupBox3"
        Me.VGroupBox3.TabStop = False
        Me.VGroupBox3.UseThemeBorderColor = True
        Me.VGroupBox3.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.[DEFAULT]
        '
        'Label113
        '
        resources.ApplyResources(Me.Label113, "Label113")
        Me.Label113.Name = "Label113"
        '
        'Label112
        '
        resources.ApplyResources(Me.Label112, "Label112")
        Me.Label112.Name = "Label112"
        '
        'Label111
        '
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.Name = "Label111"
        '
        'Label106
        '
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.Name = "Label106"
        '
        'Label110
        '
        resources.ApplyResources(Me.Label110, "Label110")
        Me.Label110.Name = "Label110"
        '
        'Label107
        '
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.Name = "Label107"
        '
        'Label109
        '
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.Name = "Label109"
        '
        'Label108
        '
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.Name = "Label108"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox17)
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.TabPage2.Controls.Add(Me.Label121)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox23)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label123)
        Me.GroupBox17.Controls.Add(Me.Button33)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown23)
        resources.ApplyResources(Me.GroupBox17, "GroupBox17")
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabStop = False
        '
        'Label123
        '
        resources.ApplyResources(Me.Label123, "Label123")
        Me.Label123.Name = "Label123"
        '
        'Button33
        '
        resources.ApplyResources(Me.Button33, "Button33")
        Me.Button33.Name = "Button33"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'NumericUpDown23
        '
        resources.ApplyResources(Me.NumericUpDown23, "NumericUpDown23")
        Me.NumericUpDown23.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericUpDown23.Minimum = New Decimal(New Integer() {40, 0, 0, -2147483648})
        Me.NumericUpDown23.Name = "NumericUpDown23"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CheckBox37)
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        '
        'CheckBox37
        '
        resources.ApplyResources(Me.CheckBox37, "CheckBox37")
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'Label121
        '
        resources.ApplyResources(Me.Label121, "Label121")
        Me.Label121.Name = "Label121"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button15)
        Me.GroupBox5.Controls.Add(Me.ComboBox7)
        Me.GroupBox5.Controls.Add(Me.Label120)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Button15
        '
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.Name = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'ComboBox7
        '
        resources.ApplyResources(Me.ComboBox7, "ComboBox7")
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {resources.GetString("ComboBox7.Items"), resources.GetString("ComboBox7.Items1")})
        Me.ComboBox7.Name = "ComboBox7"
        '
        'Label120
        '
        resources.ApplyResources(Me.Label120, "Label120")
        Me.Label120.Name = "Label120"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label100)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.DateTimePicker19)
        Me.TabPage5.Controls.Add(Me.DateTimePicker18)
        Me.TabPage5.Controls.Add(Me.DateTimePicker17)
        Me.TabPage5.Controls.Add(Me.DateTimePicker16)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.VTrackBar8)
        Me.GroupBox10.Controls.Add(Me.Label43)
        Me.GroupBox10.Controls.Add(Me.VTrackBar4)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.VTrackBar7)
        Me.GroupBox10.Controls.Add(Me.Label16)
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.Controls.Add(Me.VTrackBar9)
        Me.GroupBox10.Controls.Add(Me.Button40)
        Me.GroupBox10.Controls.Add(Me.Button39)
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'VTrackBar7
        '
        Me.VTrackBar7.BackColor = System.Drawing.SystemColors.Control
        Me.VTrackBar7.Controls.Add(Me.VTrackBar3)
        resources.ApplyResources(Me.VTrackBar7, "VTrackBar7")
        Me.VTrackBar7.Maximum = 1
        Me.VTrackBar7.Name = "VTrackBar7"
        Me.VTrackBar7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar7.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar7.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar7.RoundedCornersRadius = 5
        Me.VTrackBar7.ThumbSize = New System.Drawing.Size(20, 24)
        Me.VTrackBar7.Value = 1
        Me.VTrackBar7.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'VTrackBar3
        '
        Me.VTrackBar3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.VTrackBar3, "VTrackBar3")
        Me.VTrackBar3.Name = "VTrackBar3"
        Me.VTrackBar3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VTrackBar3.RoundedCornersMask = CType(15, Byte)
        Me.VTrackBar3.RoundedCornersMaskThumb = CType(15, Byte)
        Me.VTrackBar3.Value = 0
        Me.VTrackBar3.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ProgressBar4)
        Me.GroupBox4.Controls.Add(Me.ProgressBar3)
        Me.GroupBox4.Controls.Add(Me.ProgressBar2)
        Me.GroupBox4.Controls.Add(Me.ProgressBar5)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.Label102)
        Me.GroupBox4.Controls.Add(Me.Label114)
        Me.GroupBox4.Controls.Add(Me.CheckBox27)
        Me.GroupBox4.Controls.Add(Me.CheckBox28)
        Me.GroupBox4.Controls.Add(Me.CheckBox29)
        Me.GroupBox4.Controls.Add(Me.CheckBox30)
        Me.GroupBox4.Controls.Add(Me.Label115)
        Me.GroupBox4.Controls.Add(Me.Label116)
        Me.GroupBox4.Controls.Add(Me.Label117)
        Me.GroupBox4.Controls.Add(Me.Label118)
        Me.GroupBox4.Controls.Add(Me.Button51)
        Me.GroupBox4.Controls.Add(Me.Button10)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'ProgressBar4
        '
        resources.ApplyResources(Me.ProgressBar4, "ProgressBar4")
        Me.ProgressBar4.Maximum = 1800
        Me.ProgressBar4.Name = "ProgressBar4"
        Me.ProgressBar4.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'ProgressBar3
        '
        resources.ApplyResources(Me.ProgressBar3, "ProgressBar3")
        Me.ProgressBar3.Maximum = 1800
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'ProgressBar2
        '
        resources.ApplyResources(Me.ProgressBar2, "ProgressBar2")
        Me.ProgressBar2.Maximum = 1800
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'ProgressBar5
        '
        Me.ProgressBar5.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.ProgressBar5, "ProgressBar5")
        Me.ProgressBar5.Maximum = 1800
        Me.ProgressBar5.Name = "ProgressBar5"
        Me.ProgressBar5.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'Label102
        '
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.Name = "Label102"
        '
        'Label114
        '
        resources.ApplyResources(Me.Label114, "Label114")
        Me.Label114.Name = "Label114"
        '
        'CheckBox27
        '
        resources.ApplyResources(Me.CheckBox27, "CheckBox27")
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        resources.ApplyResources(Me.CheckBox28, "CheckBox28")
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        resources.ApplyResources(Me.CheckBox29, "CheckBox29")
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        resources.ApplyResources(Me.CheckBox30, "CheckBox30")
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'Label115
        '
        resources.ApplyResources(Me.Label115, "Label115")
        Me.Label115.Name = "Label115"
        '
        'Label116
        '
        resources.ApplyResources(Me.Label116, "Label116")
        Me.Label116.Name = "Label116"
        '
        'Label117
        '
        resources.ApplyResources(Me.Label117, "Label117")
        Me.Label117.Name = "Label117"
        '
        'Label118
        '
        resources.ApplyResources(Me.Label118, "Label118")
        Me.Label118.Name = "Label118"
        '
        'Button51
        '
        resources.ApplyResources(Me.Button51, "Button51")
        Me.Button51.Name = "Button51"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Name = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'DateTimePicker19
        '
        resources.ApplyResources(Me.DateTimePicker19, "DateTimePicker19")
        Me.DateTimePicker19.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker19.Name = "DateTimePicker19"
        '
        'DateTimePicker18
        '
        resources.ApplyResources(Me.DateTimePicker18, "DateTimePicker18")
        Me.DateTimePicker18.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker18.Name = "DateTimePicker18"
        '
        'DateTimePicker17
        '
        resources.ApplyResources(Me.DateTimePicker17, "DateTimePicker17")
        Me.DateTimePicker17.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker17.Name = "DateTimePicker17"
        '
        'DateTimePicker16
        '
        resources.ApplyResources(Me.DateTimePicker16, "DateTimePicker16")
        Me.DateTimePicker16.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker16.Name = "DateTimePicker16"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox12)
        Me.TabPage8.Controls.Add(Me.GroupBox13)
        Me.TabPage8.Controls.Add(Me.GroupBox18)
        Me.TabPage8.Controls.Add(Me.GroupBox29)
        Me.TabPage8.Controls.Add(Me.GroupBox11)
        resources.ApplyResources(Me.TabPage8, "TabPage8")
        Me.TabPage8.Name = "TabPage8"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.RichTextBox6)
        Me.TabPage9.Controls.Add(Me.Button22)
        Me.TabPage9.Controls.Add(Me.VButton1)
        Me.TabPage9.Controls.Add(Me.RichTextBox5)
        Me.TabPage9.Controls.Add(Me.GroupBox28)
        Me.TabPage9.Controls.Add(Me.GroupBox35)
        Me.TabPage9.Controls.Add(Me.GroupBox26)
        resources.ApplyResources(Me.TabPage9, "TabPage9")
        Me.TabPage9.Name = "TabPage9"
        '
        'RichTextBox6
        '
        resources.ApplyResources(Me.RichTextBox6, "RichTextBox6")
        Me.RichTextBox6.Name = "RichTextBox6"
        '
        'CheckBox36
        '
        resources.ApplyResources(Me.CheckBox36, "CheckBox36")
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        resources.ApplyResources(Me.CheckBox35, "CheckBox35")
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        resources.ApplyResources(Me.CheckBox34, "CheckBox34")
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        resources.ApplyResources(Me.CheckBox33, "CheckBox33")
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'ProgressBar9
        '
        resources.ApplyResources(Me.ProgressBar9, "ProgressBar9")
        Me.ProgressBar9.Name = "ProgressBar9"
        Me.ProgressBar9.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'ProgressBar8
        '
        resources.ApplyResources(Me.ProgressBar8, "ProgressBar8")
        Me.ProgressBar8.Name = "ProgressBar8"
        Me.ProgressBar8.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'ProgressBar7
        '
        resources.ApplyResources(Me.ProgressBar7, "ProgressBar7")
        Me.ProgressBar7.Name = "ProgressBar7"
        Me.ProgressBar7.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'ProgressBar6
        '
        Me.ProgressBar6.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.ProgressBar6, "ProgressBar6")
        Me.ProgressBar6.Name = "ProgressBar6"
        Me.ProgressBar6.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'DateTimePicker23
        '
        resources.ApplyResources(Me.DateTimePicker23, "DateTimePicker23")
        Me.DateTimePicker23.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker23.Name = "DateTimePicker23"
        '
        'DateTimePicker22
        '
        resources.ApplyResources(Me.DateTimePicker22, "DateTimePicker22")
        Me.DateTimePicker22.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker22.Name = "DateTimePicker22"
        '
        'DateTimePicker21
        '
        resources.ApplyResources(Me.DateTimePicker21, "DateTimePicker21")
        Me.DateTimePicker21.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker21.Name = "DateTimePicker21"
        '
        'DateTimePicker20
        '
        resources.ApplyResources(Me.DateTimePicker20, "DateTimePicker20")
        Me.DateTimePicker20.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker20.Name = "DateTimePicker20"
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Button21
        '
        resources.ApplyResources(Me.Button21, "Button21")
        Me.Button21.Name = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button19
        '
        resources.ApplyResources(Me.Button19, "Button19")
        Me.Button19.Name = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'RichTextBox3
        '
        resources.ApplyResources(Me.RichTextBox3, "RichTextBox3")
        Me.RichTextBox3.Name = "RichTextBox3"
        '
        'NumericUpDown14
        '
        resources.ApplyResources(Me.NumericUpDown14, "NumericUpDown14")
        Me.NumericUpDown14.Name = "NumericUpDown14"
        '
        'NumericUpDown15
        '
        resources.ApplyResources(Me.NumericUpDown15, "NumericUpDown15")
        Me.NumericUpDown15.Name = "NumericUpDown15"
        '
        'NumericUpDown16
        '
        resources.ApplyResources(Me.NumericUpDown16, "NumericUpDown16")
        Me.NumericUpDown16.Name = "NumericUpDown16"
        '
        'NumericUpDown17
        '
        resources.ApplyResources(Me.NumericUpDown17, "NumericUpDown17")
        Me.NumericUpDown17.Name = "NumericUpDown17"
        '
        'NumericUpDown18
        '
        resources.ApplyResources(Me.NumericUpDown18, "NumericUpDown18")
        Me.NumericUpDown18.Name = "NumericUpDown18"
        '
        'NumericUpDown19
        '
        resources.ApplyResources(Me.NumericUpDown19, "NumericUpDown19")
        Me.NumericUpDown19.Name = "NumericUpDown19"
        '
        'NumericUpDown20
        '
        resources.ApplyResources(Me.NumericUpDown20, "NumericUpDown20")
        Me.NumericUpDown20.Name = "NumericUpDown20"
        '
        'NumericUpDown21
        '
        resources.ApplyResources(Me.NumericUpDown21, "NumericUpDown21")
        Me.NumericUpDown21.Name = "NumericUpDown21"
        '
        'RichTextBox4
        '
        resources.ApplyResources(Me.RichTextBox4, "RichTextBox4")
        Me.RichTextBox4.Name = "RichTextBox4"
        '
        'DateTimePicker15
        '
        resources.ApplyResources(Me.DateTimePicker15, "DateTimePicker15")
        Me.DateTimePicker15.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker15.Name = "DateTimePicker15"
        Me.DateTimePicker15.ShowUpDown = True
        Me.DateTimePicker15.Value = New Date(2012, 11, 20, 0, 0, 0, 0)
        '
        'DateTimePicker14
        '
        resources.ApplyResources(Me.DateTimePicker14, "DateTimePicker14")
        Me.DateTimePicker14.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker14.Name = "DateTimePicker14"
        Me.DateTimePicker14.ShowUpDown = True
        Me.DateTimePicker14.Value = New Date(2012, 11, 20, 0, 0, 0, 0)
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Button29
        '
        resources.ApplyResources(Me.Button29, "Button29")
        Me.Button29.Name = "Button29"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        resources.ApplyResources(Me.Button30, "Button30")
        Me.Button30.Name = "Button30"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'VListBox1
        '
        VListItem5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        VListItem5.RoundedCornersMask = CType(15, Byte)
        VListItem5.Text = "Channel 1"
        VListItem6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        VListItem6.RoundedCornersMask = CType(15, Byte)
        VListItem6.Text = "Channel 2"
        VListItem7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        VListItem7.RoundedCornersMask = CType(15, Byte)
        VListItem7.Text = "Channel 3"
        VListItem8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        VListItem8.RoundedCornersMask = CType(15, Byte)
        VListItem8.Text = "Channel 4"
        Me.VListBox1.Items.Add(VListItem5)
        Me.VListBox1.Items.Add(VListItem6)
        Me.VListBox1.Items.Add(VListItem7)
        Me.VListBox1.Items.Add(VListItem8)
        resources.ApplyResources(Me.VListBox1, "VListBox1")
        Me.VListBox1.Name = "VListBox1"
        Me.VListBox1.RoundedCornersMaskListItem = CType(15, Byte)
        Me.VListBox1.VIBlendScrollBarsTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        Me.VListBox1.VIBlendTheme = VIBlend.Utilities.VIBLEND_THEME.ARCTIC
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox19.Controls.Add(Me.Button21)
        Me.GroupBox19.Controls.Add(Me.VListBox1)
        Me.GroupBox19.Controls.Add(Me.Button19)
        Me.GroupBox19.Controls.Add(Me.Button30)
        Me.GroupBox19.Controls.Add(Me.RichTextBox1)
        Me.GroupBox19.Controls.Add(Me.Button29)
        Me.GroupBox19.Controls.Add(Me.Label11)
        Me.GroupBox19.Controls.Add(Me.ProgressBar1)
        Me.GroupBox19.Controls.Add(Me.Label22)
        Me.GroupBox19.Controls.Add(Me.Chart2)
        Me.GroupBox19.Controls.Add(Me.Label66)
        Me.GroupBox19.Controls.Add(Me.Label12)
        Me.GroupBox19.Controls.Add(Me.Label67)
        Me.GroupBox19.Controls.Add(Me.Button20)
        Me.GroupBox19.Controls.Add(Me.Label65)
        Me.GroupBox19.Controls.Add(Me.Button60)
        Me.GroupBox19.Controls.Add(Me.Label26)
        Me.GroupBox19.Controls.Add(Me.Button7)
        Me.GroupBox19.Controls.Add(Me.Label64)
        Me.GroupBox19.Controls.Add(Me.Chart4)
        Me.GroupBox19.Controls.Add(Me.Button3)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown6)
        Me.GroupBox19.Controls.Add(Me.Label63)
        Me.GroupBox19.Controls.Add(Me.Button63)
        Me.GroupBox19.Controls.Add(Me.Label25)
        Me.GroupBox19.Controls.Add(Me.Label19)
        Me.GroupBox19.Controls.Add(Me.Label62)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox19.Controls.Add(Me.Label24)
        Me.GroupBox19.Controls.Add(Me.Button28)
        Me.GroupBox19.Controls.Add(Me.Label27)
        Me.GroupBox19.Controls.Add(Me.Button6)
        Me.GroupBox19.Controls.Add(Me.Button8)
        Me.GroupBox19.Controls.Add(Me.DateTimePicker7)
        Me.GroupBox19.Controls.Add(Me.ListBox1)
        Me.GroupBox19.Controls.Add(Me.Button99)
        Me.GroupBox19.Controls.Add(Me.PictureBox3)
        Me.GroupBox19.Controls.Add(Me.Label20)
        Me.GroupBox19.Controls.Add(Me.Label61)
        Me.GroupBox19.Controls.Add(Me.CheckBox3)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown8)
        Me.GroupBox19.Controls.Add(Me.DateTimePicker6)
        Me.GroupBox19.Controls.Add(Me.Label60)
        Me.GroupBox19.Controls.Add(Me.GroupBox21)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox19.Controls.Add(Me.Label21)
        Me.GroupBox19.Controls.Add(Me.Label59)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown11)
        Me.GroupBox19.Controls.Add(Me.Label29)
        Me.GroupBox19.Controls.Add(Me.Label56)
        Me.GroupBox19.Controls.Add(Me.RichTextBox2)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown12)
        Me.GroupBox19.Controls.Add(Me.NumericUpDown13)
        Me.GroupBox19.Controls.Add(Me.Label36)
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabStop = False
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.CheckBox36)
        Me.Controls.Add(Me.Chart6)
        Me.Controls.Add(Me.CheckBox35)
        Me.Controls.Add(Me.VTrackBar2)
        Me.Controls.Add(Me.CheckBox34)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.CheckBox33)
        Me.Controls.Add(Me.CheckBox32)
        Me.Controls.Add(Me.VLabel16)
        Me.Controls.Add(Me.ProgressBar9)
        Me.Controls.Add(Me.CheckBox18)
        Me.Controls.Add(Me.VTrackBar5)
        Me.Controls.Add(Me.ProgressBar8)
        Me.Controls.Add(Me.GroupBox36)
        Me.Controls.Add(Me.VTrackBar6)
        Me.Controls.Add(Me.ProgressBar7)
        Me.Controls.Add(Me.Chart3)
        Me.Controls.Add(Me.VLabel13)
        Me.Controls.Add(Me.ProgressBar6)
        Me.Controls.Add(Me.GroupBox38)
        Me.Controls.Add(Me.Label119)
        Me.Controls.Add(Me.VLabel12)
        Me.Controls.Add(Me.GroupBox22)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.VTrackBar10)
        Me.Controls.Add(Me.GroupBox25)
        Me.Controls.Add(Me.GroupBox32)
        Me.Controls.Add(Me.VLabel9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.DateTimePicker23)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker22)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GroupBox33)
        Me.Controls.Add(Me.DateTimePicker21)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.DateTimePicker20)
        Me.Controls.Add(Me.RichTextBox4)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.PictureBox18)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.NumericUpDown21)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.NumericUpDown5)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.GroupBox24)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDown20)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.VProgressBar1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.NumericUpDown19)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NumericUpDown18)
        Me.Controls.Add(Me.RTB1)
        Me.Controls.Add(Me.NumericUpDown17)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.NumericUpDown16)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.NumericUpDown15)
        Me.Controls.Add(Me.DateTimePicker14)
        Me.Controls.Add(Me.NumericUpDown14)
        Me.Controls.Add(Me.RichTextBox3)
        Me.Controls.Add(Me.DateTimePicker15)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.TransparencyKey = System.Drawing.SystemColors.GradientActiveCaption
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VGroupBox2.ResumeLayout(False)
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.VTrackBar14.ResumeLayout(False)
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox33.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.VGroupBox3.ResumeLayout(False)
        Me.VGroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.VTrackBar7.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSL1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSL2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSL3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TS3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Button79 As System.Windows.Forms.Button
    Friend WithEvents Button80 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents VCheckBox1 As VIBlend.WinForms.Controls.vCheckBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FIleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechnicalSupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PołożeniePlikuiniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents Chart6 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button78 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents VGroupBox3 As VIBlend.WinForms.Controls.vGroupBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar4 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar5 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker19 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker18 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker17 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker16 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
End Class
