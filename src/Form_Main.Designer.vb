<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.Display_Status = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Channel_Set = New System.Windows.Forms.TextBox()
        Me.Chanel_Set_All = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_Set2Default = New System.Windows.Forms.Button()
        Me.Button_Refert2Default = New System.Windows.Forms.Button()
        Me.Button_Load_Config = New System.Windows.Forms.Button()
        Me.Button_Save_Config = New System.Windows.Forms.Button()
        Me.set_all_delays = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Set_all_edges = New System.Windows.Forms.Button()
        Me.Neg_Edge = New System.Windows.Forms.RadioButton()
        Me.Pos_Edge = New System.Windows.Forms.RadioButton()
        Me.Num_Delay = New System.Windows.Forms.NumericUpDown()
        Me.Num_Thresh = New System.Windows.Forms.NumericUpDown()
        Me.Num_Chan = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Disp_Pattern_RTF = New System.Windows.Forms.RichTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Disp_actual_time = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Num_pattern_select = New System.Windows.Forms.NumericUpDown()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Num_count_time = New System.Windows.Forms.NumericUpDown()
        Me.Num_Coinc_win = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Disp_singles_counts = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Disp_Coinc_Counts = New System.Windows.Forms.RichTextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button_Save_Data = New System.Windows.Forms.Button()
        Me.Disp_CSV_File = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Num_Delay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Thresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Chan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Num_pattern_select, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_count_time, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Coinc_win, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Display_Status
        '
        Me.Display_Status.Location = New System.Drawing.Point(10, 509)
        Me.Display_Status.Multiline = True
        Me.Display_Status.Name = "Display_Status"
        Me.Display_Status.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Display_Status.Size = New System.Drawing.Size(238, 113)
        Me.Display_Status.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LawnGreen
        Me.Label1.Location = New System.Drawing.Point(12, 503)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Status"
        '
        'Channel_Set
        '
        Me.Channel_Set.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Channel_Set.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Channel_Set.Location = New System.Drawing.Point(6, 149)
        Me.Channel_Set.Multiline = True
        Me.Channel_Set.Name = "Channel_Set"
        Me.Channel_Set.Size = New System.Drawing.Size(238, 211)
        Me.Channel_Set.TabIndex = 3
        Me.Channel_Set.Text = "Ch 01" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 02" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 03" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 04" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 05" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 06" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 07" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 08" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 09" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 11" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 12" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 13" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 14" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 15" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch 16"
        '
        'Chanel_Set_All
        '
        Me.Chanel_Set_All.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chanel_Set_All.Location = New System.Drawing.Point(0, 54)
        Me.Chanel_Set_All.Name = "Chanel_Set_All"
        Me.Chanel_Set_All.Size = New System.Drawing.Size(37, 21)
        Me.Chanel_Set_All.TabIndex = 4
        Me.Chanel_Set_All.Text = "All"
        Me.Chanel_Set_All.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Channel Setting - Click on line to adjust"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Button_Set2Default)
        Me.GroupBox1.Controls.Add(Me.Button_Refert2Default)
        Me.GroupBox1.Controls.Add(Me.Button_Load_Config)
        Me.GroupBox1.Controls.Add(Me.Button_Save_Config)
        Me.GroupBox1.Controls.Add(Me.set_all_delays)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Chanel_Set_All)
        Me.GroupBox1.Controls.Add(Me.Channel_Set)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Num_Delay)
        Me.GroupBox1.Controls.Add(Me.Num_Thresh)
        Me.GroupBox1.Controls.Add(Me.Num_Chan)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(247, 445)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parameters"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 361)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Configurations"
        '
        'Button_Set2Default
        '
        Me.Button_Set2Default.Enabled = False
        Me.Button_Set2Default.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button_Set2Default.Location = New System.Drawing.Point(43, 406)
        Me.Button_Set2Default.Name = "Button_Set2Default"
        Me.Button_Set2Default.Size = New System.Drawing.Size(83, 39)
        Me.Button_Set2Default.TabIndex = 11
        Me.Button_Set2Default.Text = "Set as Default"
        Me.Button_Set2Default.UseVisualStyleBackColor = True
        '
        'Button_Refert2Default
        '
        Me.Button_Refert2Default.Enabled = False
        Me.Button_Refert2Default.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button_Refert2Default.Location = New System.Drawing.Point(43, 366)
        Me.Button_Refert2Default.Name = "Button_Refert2Default"
        Me.Button_Refert2Default.Size = New System.Drawing.Size(83, 41)
        Me.Button_Refert2Default.TabIndex = 10
        Me.Button_Refert2Default.Text = "Revert to Default"
        Me.Button_Refert2Default.UseVisualStyleBackColor = True
        '
        'Button_Load_Config
        '
        Me.Button_Load_Config.Enabled = False
        Me.Button_Load_Config.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Load_Config.Location = New System.Drawing.Point(140, 366)
        Me.Button_Load_Config.Name = "Button_Load_Config"
        Me.Button_Load_Config.Size = New System.Drawing.Size(87, 40)
        Me.Button_Load_Config.TabIndex = 9
        Me.Button_Load_Config.Text = "Load From..."
        Me.Button_Load_Config.UseVisualStyleBackColor = True
        '
        'Button_Save_Config
        '
        Me.Button_Save_Config.Enabled = False
        Me.Button_Save_Config.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Save_Config.Location = New System.Drawing.Point(140, 408)
        Me.Button_Save_Config.Name = "Button_Save_Config"
        Me.Button_Save_Config.Size = New System.Drawing.Size(87, 37)
        Me.Button_Save_Config.TabIndex = 8
        Me.Button_Save_Config.Text = "Save As,,,"
        Me.Button_Save_Config.UseVisualStyleBackColor = True
        '
        'set_all_delays
        '
        Me.set_all_delays.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.set_all_delays.Location = New System.Drawing.Point(0, 96)
        Me.set_all_delays.Name = "set_all_delays"
        Me.set_all_delays.Size = New System.Drawing.Size(37, 19)
        Me.set_all_delays.TabIndex = 7
        Me.set_all_delays.Text = "All"
        Me.set_all_delays.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Delay [ns]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Threshold [V]"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tune Channel #"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox2.Controls.Add(Me.Set_all_edges)
        Me.GroupBox2.Controls.Add(Me.Neg_Edge)
        Me.GroupBox2.Controls.Add(Me.Pos_Edge)
        Me.GroupBox2.Location = New System.Drawing.Point(107, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(124, 66)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Polarity"
        '
        'Set_all_edges
        '
        Me.Set_all_edges.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set_all_edges.Location = New System.Drawing.Point(81, 6)
        Me.Set_all_edges.Name = "Set_all_edges"
        Me.Set_all_edges.Size = New System.Drawing.Size(39, 19)
        Me.Set_all_edges.TabIndex = 8
        Me.Set_all_edges.Text = "All"
        Me.Set_all_edges.UseVisualStyleBackColor = True
        '
        'Neg_Edge
        '
        Me.Neg_Edge.AutoSize = True
        Me.Neg_Edge.Location = New System.Drawing.Point(15, 40)
        Me.Neg_Edge.Name = "Neg_Edge"
        Me.Neg_Edge.Size = New System.Drawing.Size(73, 17)
        Me.Neg_Edge.TabIndex = 1
        Me.Neg_Edge.TabStop = True
        Me.Neg_Edge.Text = "Neg Edge"
        Me.Neg_Edge.UseVisualStyleBackColor = True
        '
        'Pos_Edge
        '
        Me.Pos_Edge.AutoSize = True
        Me.Pos_Edge.Location = New System.Drawing.Point(15, 23)
        Me.Pos_Edge.Name = "Pos_Edge"
        Me.Pos_Edge.Size = New System.Drawing.Size(71, 17)
        Me.Pos_Edge.TabIndex = 0
        Me.Pos_Edge.TabStop = True
        Me.Pos_Edge.Text = "Pos Edge"
        Me.Pos_Edge.UseVisualStyleBackColor = True
        '
        'Num_Delay
        '
        Me.Num_Delay.DecimalPlaces = 2
        Me.Num_Delay.Font = New System.Drawing.Font("Liberation Mono", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_Delay.Increment = New Decimal(New Integer() {15625, 0, 0, 327680})
        Me.Num_Delay.Location = New System.Drawing.Point(43, 96)
        Me.Num_Delay.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Num_Delay.Name = "Num_Delay"
        Me.Num_Delay.Size = New System.Drawing.Size(59, 21)
        Me.Num_Delay.TabIndex = 2
        '
        'Num_Thresh
        '
        Me.Num_Thresh.DecimalPlaces = 3
        Me.Num_Thresh.Font = New System.Drawing.Font("Liberation Mono", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_Thresh.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Num_Thresh.Location = New System.Drawing.Point(43, 56)
        Me.Num_Thresh.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Num_Thresh.Minimum = New Decimal(New Integer() {2, 0, 0, -2147483648})
        Me.Num_Thresh.Name = "Num_Thresh"
        Me.Num_Thresh.Size = New System.Drawing.Size(60, 21)
        Me.Num_Thresh.TabIndex = 1
        '
        'Num_Chan
        '
        Me.Num_Chan.Font = New System.Drawing.Font("Liberation Mono", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_Chan.Location = New System.Drawing.Point(155, 13)
        Me.Num_Chan.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.Num_Chan.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_Chan.Name = "Num_Chan"
        Me.Num_Chan.Size = New System.Drawing.Size(47, 21)
        Me.Num_Chan.TabIndex = 0
        Me.Num_Chan.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightCoral
        Me.GroupBox3.Controls.Add(Me.Disp_Pattern_RTF)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Disp_actual_time)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Button16)
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.GroupBox3.Controls.Add(Me.Num_pattern_select)
        Me.GroupBox3.Controls.Add(Me.Button14)
        Me.GroupBox3.Controls.Add(Me.Button13)
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.Button10)
        Me.GroupBox3.Controls.Add(Me.Button9)
        Me.GroupBox3.Controls.Add(Me.Button8)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Num_count_time)
        Me.GroupBox3.Controls.Add(Me.Num_Coinc_win)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(256, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(251, 551)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Pattern Settings"
        '
        'Disp_Pattern_RTF
        '
        Me.Disp_Pattern_RTF.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Disp_Pattern_RTF.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disp_Pattern_RTF.Location = New System.Drawing.Point(6, 149)
        Me.Disp_Pattern_RTF.Name = "Disp_Pattern_RTF"
        Me.Disp_Pattern_RTF.Size = New System.Drawing.Size(196, 385)
        Me.Disp_Pattern_RTF.TabIndex = 13
        Me.Disp_Pattern_RTF.Text = "p01: ........ ........" & Global.Microsoft.VisualBasic.ChrW(10) & "p02: ........ ........" & Global.Microsoft.VisualBasic.ChrW(10) & "p03: ........ .." &
    "......"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(109, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 26)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Count Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Actual  [s]"
        '
        'Disp_actual_time
        '
        Me.Disp_actual_time.Font = New System.Drawing.Font("Liberation Mono", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disp_actual_time.Location = New System.Drawing.Point(109, 96)
        Me.Disp_actual_time.Name = "Disp_actual_time"
        Me.Disp_actual_time.ReadOnly = True
        Me.Disp_actual_time.Size = New System.Drawing.Size(56, 21)
        Me.Disp_actual_time.TabIndex = 43
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 133)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(186, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Pattern Setting - Click on line to adjust"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.LightGray
        Me.Button16.Location = New System.Drawing.Point(205, 514)
        Me.Button16.Margin = New System.Windows.Forms.Padding(0)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(43, 33)
        Me.Button16.TabIndex = 42
        Me.Button16.Text = "Off"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.LightGray
        Me.Button15.Location = New System.Drawing.Point(205, 481)
        Me.Button15.Margin = New System.Windows.Forms.Padding(0)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(43, 33)
        Me.Button15.TabIndex = 41
        Me.Button15.Text = "Off"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Num_pattern_select
        '
        Me.Num_pattern_select.Font = New System.Drawing.Font("Liberation Mono", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_pattern_select.Location = New System.Drawing.Point(112, 39)
        Me.Num_pattern_select.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.Num_pattern_select.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_pattern_select.Name = "Num_pattern_select"
        Me.Num_pattern_select.Size = New System.Drawing.Size(59, 21)
        Me.Num_pattern_select.TabIndex = 5
        Me.Num_pattern_select.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.Num_pattern_select.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.LightGray
        Me.Button14.Location = New System.Drawing.Point(205, 448)
        Me.Button14.Margin = New System.Windows.Forms.Padding(0)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(43, 33)
        Me.Button14.TabIndex = 40
        Me.Button14.Text = "Off"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.LightGray
        Me.Button13.Location = New System.Drawing.Point(205, 415)
        Me.Button13.Margin = New System.Windows.Forms.Padding(0)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(43, 33)
        Me.Button13.TabIndex = 39
        Me.Button13.Text = "Off"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.LightGray
        Me.Button12.Location = New System.Drawing.Point(205, 382)
        Me.Button12.Margin = New System.Windows.Forms.Padding(0)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(43, 33)
        Me.Button12.TabIndex = 38
        Me.Button12.Text = "Off"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.LightGray
        Me.Button11.Location = New System.Drawing.Point(205, 349)
        Me.Button11.Margin = New System.Windows.Forms.Padding(0)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(43, 33)
        Me.Button11.TabIndex = 37
        Me.Button11.Text = "Off"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.LightGray
        Me.Button10.Location = New System.Drawing.Point(205, 316)
        Me.Button10.Margin = New System.Windows.Forms.Padding(0)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(43, 33)
        Me.Button10.TabIndex = 36
        Me.Button10.Text = "Off"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.LightGray
        Me.Button9.Location = New System.Drawing.Point(205, 283)
        Me.Button9.Margin = New System.Windows.Forms.Padding(0)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(43, 33)
        Me.Button9.TabIndex = 35
        Me.Button9.Text = "Off"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.LightGray
        Me.Button8.Location = New System.Drawing.Point(205, 250)
        Me.Button8.Margin = New System.Windows.Forms.Padding(0)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(43, 33)
        Me.Button8.TabIndex = 34
        Me.Button8.Text = "Off"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.LightGray
        Me.Button7.Location = New System.Drawing.Point(205, 217)
        Me.Button7.Margin = New System.Windows.Forms.Padding(0)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(43, 33)
        Me.Button7.TabIndex = 33
        Me.Button7.Text = "Off"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.LightGray
        Me.Button6.Location = New System.Drawing.Point(205, 184)
        Me.Button6.Margin = New System.Windows.Forms.Padding(0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(43, 33)
        Me.Button6.TabIndex = 32
        Me.Button6.Text = "Off"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.LightGray
        Me.Button5.Location = New System.Drawing.Point(205, 151)
        Me.Button5.Margin = New System.Windows.Forms.Padding(0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(43, 33)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "Off"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.LightGray
        Me.Button4.Location = New System.Drawing.Point(205, 118)
        Me.Button4.Margin = New System.Windows.Forms.Padding(0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(43, 33)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "Off"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightGray
        Me.Button3.Location = New System.Drawing.Point(205, 85)
        Me.Button3.Margin = New System.Windows.Forms.Padding(0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(43, 33)
        Me.Button3.TabIndex = 29
        Me.Button3.Text = "Off"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.LightGray
        Me.Button2.Location = New System.Drawing.Point(205, 52)
        Me.Button2.Margin = New System.Windows.Forms.Padding(0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(43, 33)
        Me.Button2.TabIndex = 28
        Me.Button2.Text = "Off"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightGray
        Me.Button1.Location = New System.Drawing.Point(205, 19)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(43, 33)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Off"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(106, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Adjust Pattern #"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Count Time [s]"
        '
        'Num_count_time
        '
        Me.Num_count_time.DecimalPlaces = 1
        Me.Num_count_time.Font = New System.Drawing.Font("Liberation Mono", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_count_time.Location = New System.Drawing.Point(7, 98)
        Me.Num_count_time.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Num_count_time.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Num_count_time.Name = "Num_count_time"
        Me.Num_count_time.Size = New System.Drawing.Size(60, 21)
        Me.Num_count_time.TabIndex = 3
        Me.Num_count_time.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Num_Coinc_win
        '
        Me.Num_Coinc_win.DecimalPlaces = 2
        Me.Num_Coinc_win.Font = New System.Drawing.Font("Liberation Mono", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Num_Coinc_win.Location = New System.Drawing.Point(6, 39)
        Me.Num_Coinc_win.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.Num_Coinc_win.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.Num_Coinc_win.Name = "Num_Coinc_win"
        Me.Num_Coinc_win.Size = New System.Drawing.Size(61, 21)
        Me.Num_Coinc_win.TabIndex = 2
        Me.Num_Coinc_win.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Coinc Window [ns]"
        '
        'Disp_singles_counts
        '
        Me.Disp_singles_counts.BackColor = System.Drawing.Color.PaleGreen
        Me.Disp_singles_counts.Font = New System.Drawing.Font("Lucida Sans Typewriter", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disp_singles_counts.Location = New System.Drawing.Point(9, 13)
        Me.Disp_singles_counts.Multiline = True
        Me.Disp_singles_counts.Name = "Disp_singles_counts"
        Me.Disp_singles_counts.Size = New System.Drawing.Size(195, 534)
        Me.Disp_singles_counts.TabIndex = 9
        Me.Disp_singles_counts.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "8" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "11" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "12" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "13" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "14" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "16"
        Me.Disp_singles_counts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.YellowGreen
        Me.GroupBox4.Controls.Add(Me.Disp_singles_counts)
        Me.GroupBox4.Location = New System.Drawing.Point(513, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(210, 551)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Singles"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.DarkKhaki
        Me.GroupBox5.Controls.Add(Me.Disp_Coinc_Counts)
        Me.GroupBox5.Location = New System.Drawing.Point(729, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(252, 643)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Coincidences"
        '
        'Disp_Coinc_Counts
        '
        Me.Disp_Coinc_Counts.BackColor = System.Drawing.Color.PaleGreen
        Me.Disp_Coinc_Counts.Font = New System.Drawing.Font("Lucida Sans Typewriter", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disp_Coinc_Counts.Location = New System.Drawing.Point(6, 13)
        Me.Disp_Coinc_Counts.Name = "Disp_Coinc_Counts"
        Me.Disp_Coinc_Counts.ReadOnly = True
        Me.Disp_Coinc_Counts.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Disp_Coinc_Counts.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Disp_Coinc_Counts.Size = New System.Drawing.Size(240, 621)
        Me.Disp_Coinc_Counts.TabIndex = 13
        Me.Disp_Coinc_Counts.Text = "11" & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(10) & "6" & Global.Microsoft.VisualBasic.ChrW(10) & "7" & Global.Microsoft.VisualBasic.ChrW(10) & "8" & Global.Microsoft.VisualBasic.ChrW(10) & "9" & Global.Microsoft.VisualBasic.ChrW(10) & "10" & Global.Microsoft.VisualBasic.ChrW(10) & "11" & Global.Microsoft.VisualBasic.ChrW(10) & "12" & Global.Microsoft.VisualBasic.ChrW(10) & "13" & Global.Microsoft.VisualBasic.ChrW(10) & "14" & Global.Microsoft.VisualBasic.ChrW(10) & "15" & Global.Microsoft.VisualBasic.ChrW(10) & "16" & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button_Save_Data
        '
        Me.Button_Save_Data.BackColor = System.Drawing.Color.LightGray
        Me.Button_Save_Data.Location = New System.Drawing.Point(573, 569)
        Me.Button_Save_Data.Name = "Button_Save_Data"
        Me.Button_Save_Data.Size = New System.Drawing.Size(137, 44)
        Me.Button_Save_Data.TabIndex = 13
        Me.Button_Save_Data.Text = "Start Saving Data to CSV"
        Me.Button_Save_Data.UseVisualStyleBackColor = False
        '
        'Disp_CSV_File
        '
        Me.Disp_CSV_File.Location = New System.Drawing.Point(359, 569)
        Me.Disp_CSV_File.Multiline = True
        Me.Disp_CSV_File.Name = "Disp_CSV_File"
        Me.Disp_CSV_File.Size = New System.Drawing.Size(210, 44)
        Me.Disp_CSV_File.TabIndex = 14
        Me.Disp_CSV_File.Text = "Click Me To Set CSV File"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Chartreuse
        Me.Label12.Location = New System.Drawing.Point(310, 569)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "CSV File"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.DarkGreen
        Me.ClientSize = New System.Drawing.Size(1006, 658)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Disp_CSV_File)
        Me.Controls.Add(Me.Button_Save_Data)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Display_Status)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Main"
        Me.Text = "RENVATIX Logic 16 Counter Utility  - V0.9 - 18.03.2018 "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Num_Delay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Thresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Chan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Num_pattern_select, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_count_time, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Coinc_win, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Display_Status As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Channel_Set As TextBox
    Friend WithEvents Chanel_Set_All As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Neg_Edge As RadioButton
    Friend WithEvents Pos_Edge As RadioButton
    Friend WithEvents Num_Delay As NumericUpDown
    Friend WithEvents Num_Thresh As NumericUpDown
    Friend WithEvents Num_Chan As NumericUpDown
    Friend WithEvents set_all_delays As Button
    Friend WithEvents Set_all_edges As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Num_count_time As NumericUpDown
    Friend WithEvents Num_Coinc_win As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents Disp_singles_counts As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Num_pattern_select As NumericUpDown
    Friend WithEvents Button1 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Disp_actual_time As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Disp_Pattern_RTF As RichTextBox
    Friend WithEvents Disp_Coinc_Counts As RichTextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Button_Set2Default As Button
    Friend WithEvents Button_Refert2Default As Button
    Friend WithEvents Button_Load_Config As Button
    Friend WithEvents Button_Save_Config As Button
    Friend WithEvents Button_Save_Data As Button
    Friend WithEvents Disp_CSV_File As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
End Class
