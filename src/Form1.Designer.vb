<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1", "COM Port", "", ""}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2", "Baud Rate", "", ""}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3", "Status", "", ""}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4", "Temperature Upper Limit", "", ""}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"5", "Magnetization Upper Limit", "", ""}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"6", "Temperature Lower Limit", "", ""}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"7", "Magnetization Lower Limit", "", ""}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"8", "Alarm Type", "", ""}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"9", "Alarm Limit", "", ""}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"10", "Cycles", "", ""}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Denaturation")
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Annealing")
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Extension")
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Finishing")
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Denaturation")
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Annealing")
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Extension")
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Finishing")
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1", "Denaturation", "95", "0"}, -1)
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2", "Annealing", "55", "0"}, -1)
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3", "Extension", "72", "0"}, -1)
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4", "Finishing", "4", "0"}, -1)
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1", "Denaturation"}, -1)
        Dim ListViewItem24 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2", "Annealing"}, -1)
        Dim ListViewItem25 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3", "Extension"}, -1)
        Dim ListViewItem26 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4", "Finishing"}, -1)
        Dim ListViewItem27 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1", "Denaturation"}, -1)
        Dim ListViewItem28 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2", "Annealing"}, -1)
        Dim ListViewItem29 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3", "Extension"}, -1)
        Dim ListViewItem30 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4", "Finishing"}, -1)
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ListViewItem31 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1", "Denaturation"}, -1)
        Dim ListViewItem32 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2", "Annealing"}, -1)
        Dim ListViewItem33 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3", "Extension"}, -1)
        Dim ListViewItem34 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4", "Finishing"}, -1)
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series14 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series15 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series16 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series17 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series18 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series19 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series20 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series21 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series22 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.CmbScanPort = New System.Windows.Forms.ComboBox()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.CmbBaud = New System.Windows.Forms.ComboBox()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.ListView5 = New System.Windows.Forms.ListView()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ListView6 = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ListView7 = New System.Windows.Forms.ListView()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ListView9 = New System.Windows.Forms.ListView()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ListView8 = New System.Windows.Forms.ListView()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Chart6 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Chart7 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ListView10 = New System.Windows.Forms.ListView()
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ListView11 = New System.Windows.Forms.ListView()
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader56 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader57 = New System.Windows.Forms.ColumnHeader()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ListView12 = New System.Windows.Forms.ListView()
        Me.ColumnHeader58 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader59 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader60 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader61 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader62 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader63 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader64 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader65 = New System.Windows.Forms.ColumnHeader()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1360, 40)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "User"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(45, 10)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(120, 20)
        Me.TextBox6.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(175, 13)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Password"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(242, 10)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox2.Size = New System.Drawing.Size(120, 20)
        Me.TextBox2.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(372, 13)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 13)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Database"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(439, 10)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 20)
        Me.TextBox1.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(569, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Connect"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(1250, 13)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(50, 13)
        Me.Label57.TabIndex = 7
        Me.Label57.Text = "00:00:00"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1360, 760)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.CmbScanPort)
        Me.TabPage3.Controls.Add(Me.Button35)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.CmbBaud)
        Me.TabPage3.Controls.Add(Me.Button36)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.Button17)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Controls.Add(Me.Button26)
        Me.TabPage3.Controls.Add(Me.Button27)
        Me.TabPage3.Controls.Add(Me.ListView1)
        Me.TabPage3.Controls.Add(Me.Button18)
        Me.TabPage3.Controls.Add(Me.Button21)
        Me.TabPage3.Controls.Add(Me.Button29)
        Me.TabPage3.Controls.Add(Me.Button28)
        Me.TabPage3.Controls.Add(Me.Button43)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.DataGridView1)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.TextBox5)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.TextBox34)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.Button6)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Chart1)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Chart2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1352, 734)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Monitoring"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 12)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(25, 13)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Port"
        '
        'CmbScanPort
        '
        Me.CmbScanPort.Location = New System.Drawing.Point(50, 8)
        Me.CmbScanPort.Name = "CmbScanPort"
        Me.CmbScanPort.Size = New System.Drawing.Size(100, 21)
        Me.CmbScanPort.TabIndex = 1
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(156, 7)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(85, 23)
        Me.Button35.TabIndex = 2
        Me.Button35.Text = "Scan Ports"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(255, 12)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(25, 13)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "Baud"
        '
        'CmbBaud
        '
        Me.CmbBaud.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.CmbBaud.Location = New System.Drawing.Point(297, 8)
        Me.CmbBaud.Name = "CmbBaud"
        Me.CmbBaud.Size = New System.Drawing.Size(90, 21)
        Me.CmbBaud.TabIndex = 4
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(393, 7)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(85, 23)
        Me.Button36.TabIndex = 5
        Me.Button36.Text = "Clear Port"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(492, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Mode"
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"Master Calibration", "Slave Calibration", "Clear data"})
        Me.ComboBox1.Location = New System.Drawing.Point(534, 8)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 7
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(690, 7)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(75, 23)
        Me.Button17.TabIndex = 8
        Me.Button17.Text = "Start"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(771, 7)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 9
        Me.Button8.Text = "Stop"
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(852, 7)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(75, 23)
        Me.Button26.TabIndex = 10
        Me.Button26.Text = "Send 0"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(933, 7)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(75, 23)
        Me.Button27.TabIndex = 11
        Me.Button27.Text = "Send 1"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.DimGray
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader7, Me.ColumnHeader18, Me.ColumnHeader30, Me.ColumnHeader31})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(8, 40)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(560, 330)
        Me.ListView1.TabIndex = 12
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "No"
        Me.ColumnHeader1.Width = 40
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Time"
        Me.ColumnHeader2.Width = 70
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Temperature"
        Me.ColumnHeader3.Width = 85
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Magnetization"
        Me.ColumnHeader7.Width = 95
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "dT"
        Me.ColumnHeader18.Width = 55
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "dM"
        Me.ColumnHeader30.Width = 55
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Stage"
        Me.ColumnHeader31.Width = 130
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(8, 378)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(134, 23)
        Me.Button18.TabIndex = 13
        Me.Button18.Text = "Clear"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(150, 378)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(134, 23)
        Me.Button21.TabIndex = 14
        Me.Button21.Text = "Export Text"
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(292, 378)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(134, 23)
        Me.Button29.TabIndex = 15
        Me.Button29.Text = "Export Excel"
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(434, 378)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(134, 23)
        Me.Button28.TabIndex = 16
        Me.Button28.Text = "Analyse"
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(8, 406)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(134, 23)
        Me.Button43.TabIndex = 17
        Me.Button43.Text = "Phase Statistics"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(150, 406)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(134, 23)
        Me.Button9.TabIndex = 18
        Me.Button9.Text = "Plot"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(292, 406)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(134, 23)
        Me.Button10.TabIndex = 19
        Me.Button10.Text = "Refresh Charts"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(434, 406)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(134, 23)
        Me.Button3.TabIndex = 20
        Me.Button3.Text = "Load Table"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 440)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Temperature table"
        '
        'DataGridView1
        '
        Me.DataGridView1.Location = New System.Drawing.Point(8, 456)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(560, 180)
        Me.DataGridView1.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 649)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "No"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(35, 646)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(45, 20)
        Me.TextBox4.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 649)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Time"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(125, 646)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(70, 20)
        Me.TextBox3.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(203, 649)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Temperature"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(285, 646)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(60, 20)
        Me.TextBox5.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(353, 649)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Magnetization"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(443, 646)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(55, 20)
        Me.TextBox34.TabIndex = 30
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(505, 645)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(63, 23)
        Me.Button4.TabIndex = 31
        Me.Button4.Text = "Insert"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(8, 676)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(150, 23)
        Me.Button6.TabIndex = 32
        Me.Button6.Text = "Delete Table Data"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(580, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Temperature"
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Location = New System.Drawing.Point(580, 58)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(764, 305)
        Me.Chart1.TabIndex = 34
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(580, 373)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Magnetization"
        '
        'Chart2
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Me.Chart2.Location = New System.Drawing.Point(580, 391)
        Me.Chart2.Name = "Chart2"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Name = "Series1"
        Me.Chart2.Series.Add(Series2)
        Me.Chart2.Size = New System.Drawing.Size(764, 305)
        Me.Chart2.TabIndex = 36
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.TextBox36)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.TextBox37)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.TextBox43)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.TextBox44)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.TextBox17)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.TextBox18)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.TextBox50)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.TextBox51)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.TextBox55)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.TextBox54)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.ComboBox11)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.TextBox28)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.TextBox10)
        Me.TabPage2.Controls.Add(Me.ListView5)
        Me.TabPage2.Controls.Add(Me.Button39)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button13)
        Me.TabPage2.Controls.Add(Me.Button14)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1352, 734)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Setup"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label66, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label67, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label68, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label69, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label31, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label59, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox60, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox69, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox14, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox23, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox1, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox5, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label60, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox61, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox71, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox19, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox26, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox3, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox7, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label61, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox62, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox68, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox20, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox21, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox2, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox6, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox63, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox70, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox27, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox35, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox4, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox8, 6, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(540, 135)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Phase"
        '
        'Label66
        '
        Me.Label66.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(103, 7)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(68, 13)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "Temperature"
        '
        'Label67
        '
        Me.Label67.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(183, 7)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(56, 13)
        Me.Label67.TabIndex = 2
        Me.Label67.Text = "Tolerance"
        '
        'Label68
        '
        Me.Label68.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(253, 7)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(56, 13)
        Me.Label68.TabIndex = 3
        Me.Label68.Text = "Flux (mG)"
        '
        'Label69
        '
        Me.Label69.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(333, 7)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(56, 13)
        Me.Label69.TabIndex = 4
        Me.Label69.Text = "Tolerance"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(403, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Temp OK"
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(473, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Flux OK"
        '
        'Label59
        '
        Me.Label59.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(3, 34)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(74, 13)
        Me.Label59.TabIndex = 7
        Me.Label59.Text = "Denaturation"
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(103, 30)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(74, 20)
        Me.TextBox60.TabIndex = 8
        Me.TextBox60.Text = "95"
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(183, 30)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(64, 20)
        Me.TextBox69.TabIndex = 9
        Me.TextBox69.Text = "2"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(253, 30)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(74, 20)
        Me.TextBox14.TabIndex = 10
        Me.TextBox14.Text = "0"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(333, 30)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(64, 20)
        Me.TextBox23.TabIndex = 11
        Me.TextBox23.Text = "10"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(403, 30)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(20, 20)
        Me.CheckBox1.TabIndex = 12
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(473, 30)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(20, 20)
        Me.CheckBox5.TabIndex = 13
        '
        'Label60
        '
        Me.Label60.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(3, 61)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(56, 13)
        Me.Label60.TabIndex = 14
        Me.Label60.Text = "Annealing"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(103, 57)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(74, 20)
        Me.TextBox61.TabIndex = 15
        Me.TextBox61.Text = "55"
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(183, 57)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(64, 20)
        Me.TextBox71.TabIndex = 16
        Me.TextBox71.Text = "2"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(253, 57)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(74, 20)
        Me.TextBox19.TabIndex = 17
        Me.TextBox19.Text = "0"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(333, 57)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(64, 20)
        Me.TextBox26.TabIndex = 18
        Me.TextBox26.Text = "10"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(403, 57)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(20, 20)
        Me.CheckBox3.TabIndex = 19
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(473, 57)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(20, 20)
        Me.CheckBox7.TabIndex = 20
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(3, 88)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(56, 13)
        Me.Label61.TabIndex = 21
        Me.Label61.Text = "Extension"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(103, 84)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(74, 20)
        Me.TextBox62.TabIndex = 22
        Me.TextBox62.Text = "72"
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(183, 84)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(64, 20)
        Me.TextBox68.TabIndex = 23
        Me.TextBox68.Text = "2"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(253, 84)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(74, 20)
        Me.TextBox20.TabIndex = 24
        Me.TextBox20.Text = "0"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(333, 84)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(64, 20)
        Me.TextBox21.TabIndex = 25
        Me.TextBox21.Text = "10"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(403, 84)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(20, 20)
        Me.CheckBox2.TabIndex = 26
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(473, 84)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(20, 20)
        Me.CheckBox6.TabIndex = 27
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 115)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 13)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "Finishing"
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(103, 111)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(74, 20)
        Me.TextBox63.TabIndex = 29
        Me.TextBox63.Text = "4"
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(183, 111)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(64, 20)
        Me.TextBox70.TabIndex = 30
        Me.TextBox70.Text = "2"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(253, 111)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(74, 20)
        Me.TextBox27.TabIndex = 31
        Me.TextBox27.Text = "0"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(333, 111)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(64, 20)
        Me.TextBox35.TabIndex = 32
        Me.TextBox35.Text = "10"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(403, 111)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(20, 20)
        Me.CheckBox4.TabIndex = 33
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(473, 111)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(20, 20)
        Me.CheckBox8.TabIndex = 34
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(560, 8)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 23)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "Load from Runs"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 163)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(105, 13)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Temperature lower"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(145, 160)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(70, 20)
        Me.TextBox36.TabIndex = 3
        Me.TextBox36.Text = "0"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(225, 163)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(105, 13)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Temperature upper"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(362, 160)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(70, 20)
        Me.TextBox37.TabIndex = 5
        Me.TextBox37.Text = "120"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 191)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(118, 13)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Magnetization lower"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(145, 188)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(70, 20)
        Me.TextBox43.TabIndex = 7
        Me.TextBox43.Text = "0"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(225, 191)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(118, 13)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Magnetization upper"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(362, 188)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(70, 20)
        Me.TextBox44.TabIndex = 9
        Me.TextBox44.Text = "1000"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 229)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(124, 13)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "Temperature axis min"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(170, 226)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(60, 20)
        Me.TextBox17.TabIndex = 11
        Me.TextBox17.Text = "0"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(240, 229)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(19, 13)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "max"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(277, 226)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(60, 20)
        Me.TextBox18.TabIndex = 13
        Me.TextBox18.Text = "120"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 257)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(136, 13)
        Me.Label38.TabIndex = 14
        Me.Label38.Text = "Magnetization axis min"
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(170, 254)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(60, 20)
        Me.TextBox50.TabIndex = 15
        Me.TextBox50.Text = "0"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(240, 257)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(19, 13)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "max"
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(277, 254)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(60, 20)
        Me.TextBox51.TabIndex = 17
        Me.TextBox51.Text = "1000"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 285)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(81, 13)
        Me.Label40.TabIndex = 18
        Me.Label40.Text = "Flux axis min"
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(170, 282)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(60, 20)
        Me.TextBox55.TabIndex = 19
        Me.TextBox55.Text = "0"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(240, 285)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(19, 13)
        Me.Label41.TabIndex = 20
        Me.Label41.Text = "max"
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(277, 282)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(60, 20)
        Me.TextBox54.TabIndex = 21
        Me.TextBox54.Text = "1000"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 323)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(62, 13)
        Me.Label42.TabIndex = 22
        Me.Label42.Text = "Alarm type"
        '
        'ComboBox11
        '
        Me.ComboBox11.Items.AddRange(New Object() {"Temperature (Deg C)", "Magnetic (mG)"})
        Me.ComboBox11.Location = New System.Drawing.Point(90, 320)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox11.TabIndex = 23
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(250, 323)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(68, 13)
        Me.Label43.TabIndex = 24
        Me.Label43.Text = "Alarm limit"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(327, 320)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(60, 20)
        Me.TextBox28.TabIndex = 25
        Me.TextBox28.Text = "100"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(397, 323)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(37, 13)
        Me.Label44.TabIndex = 26
        Me.Label44.Text = "Cycles"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(449, 320)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(60, 20)
        Me.TextBox10.TabIndex = 27
        '
        'ListView5
        '
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24, Me.ColumnHeader54, Me.ColumnHeader55, Me.ColumnHeader4})
        Me.ListView5.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10})
        Me.ListView5.Location = New System.Drawing.Point(740, 8)
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(600, 260)
        Me.ListView5.TabIndex = 28
        Me.ListView5.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "No"
        Me.ColumnHeader24.Width = 40
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Config"
        Me.ColumnHeader54.Width = 220
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "Codes"
        Me.ColumnHeader55.Width = 180
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Cycle"
        Me.ColumnHeader4.Width = 80
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(740, 276)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(120, 23)
        Me.Button39.TabIndex = 29
        Me.Button39.Text = "Write Config"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(866, 276)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 23)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Clear Fields"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(992, 276)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(120, 23)
        Me.Button13.TabIndex = 31
        Me.Button13.Text = "Save Config"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(1118, 276)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(120, 23)
        Me.Button14.TabIndex = 32
        Me.Button14.Text = "Delete Config"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.ListView6)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.ListView7)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.ListView9)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.ListView3)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.ListView8)
        Me.TabPage1.Controls.Add(Me.Button41)
        Me.TabPage1.Controls.Add(Me.Button20)
        Me.TabPage1.Controls.Add(Me.Button42)
        Me.TabPage1.Controls.Add(Me.Button40)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1352, 734)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Phase Analysis"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Phase start"
        '
        'ListView6
        '
        Me.ListView6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader15, Me.ColumnHeader17})
        Me.ListView6.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14})
        Me.ListView6.Location = New System.Drawing.Point(8, 26)
        Me.ListView6.Name = "ListView6"
        Me.ListView6.Size = New System.Drawing.Size(440, 115)
        Me.ListView6.TabIndex = 1
        Me.ListView6.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Phase"
        Me.ColumnHeader5.Width = 90
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Temperature"
        Me.ColumnHeader6.Width = 85
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Magnetization"
        Me.ColumnHeader8.Width = 95
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "No"
        Me.ColumnHeader15.Width = 50
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Time"
        Me.ColumnHeader17.Width = 80
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(456, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Phase end"
        '
        'ListView7
        '
        Me.ListView7.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader23, Me.ColumnHeader25, Me.ColumnHeader26})
        Me.ListView7.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18})
        Me.ListView7.Location = New System.Drawing.Point(456, 26)
        Me.ListView7.Name = "ListView7"
        Me.ListView7.Size = New System.Drawing.Size(440, 115)
        Me.ListView7.TabIndex = 3
        Me.ListView7.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Phase"
        Me.ColumnHeader19.Width = 90
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Temperature"
        Me.ColumnHeader20.Width = 85
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Magnetization"
        Me.ColumnHeader23.Width = 95
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "No"
        Me.ColumnHeader25.Width = 50
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Time"
        Me.ColumnHeader26.Width = 80
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(904, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Reference"
        '
        'ListView9
        '
        Me.ListView9.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader33})
        Me.ListView9.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22})
        Me.ListView9.Location = New System.Drawing.Point(904, 26)
        Me.ListView9.Name = "ListView9"
        Me.ListView9.Size = New System.Drawing.Size(440, 115)
        Me.ListView9.TabIndex = 5
        Me.ListView9.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "No"
        Me.ColumnHeader27.Width = 40
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Phase"
        Me.ColumnHeader28.Width = 100
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Temperature"
        Me.ColumnHeader29.Width = 90
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Flux"
        Me.ColumnHeader33.Width = 80
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 151)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Temperature"
        '
        'ListView3
        '
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader43, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader16, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader32})
        Me.ListView3.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem23, ListViewItem24, ListViewItem25, ListViewItem26})
        Me.ListView3.Location = New System.Drawing.Point(8, 169)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(1336, 140)
        Me.ListView3.TabIndex = 7
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "No"
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "Phase"
        Me.ColumnHeader43.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Duration (s)"
        Me.ColumnHeader10.Width = 90
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Maximum"
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Minimum"
        Me.ColumnHeader12.Width = 100
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Average"
        Me.ColumnHeader13.Width = 100
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Std Dev"
        Me.ColumnHeader14.Width = 100
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Range"
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Offset"
        Me.ColumnHeader21.Width = 100
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Std Error"
        Me.ColumnHeader22.Width = 100
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Run"
        Me.ColumnHeader32.Width = 60
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 319)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Magnetization"
        '
        'ListView8
        '
        Me.ListView8.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader44, Me.ColumnHeader45})
        Me.ListView8.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem27, ListViewItem28, ListViewItem29, ListViewItem30})
        Me.ListView8.Location = New System.Drawing.Point(8, 337)
        Me.ListView8.Name = "ListView8"
        Me.ListView8.Size = New System.Drawing.Size(1336, 140)
        Me.ListView8.TabIndex = 9
        Me.ListView8.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "No"
        Me.ColumnHeader34.Width = 40
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Phase"
        Me.ColumnHeader35.Width = 100
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Duration (s)"
        Me.ColumnHeader36.Width = 90
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Maximum"
        Me.ColumnHeader37.Width = 100
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Minimum"
        Me.ColumnHeader38.Width = 100
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "Average"
        Me.ColumnHeader39.Width = 100
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Std Dev"
        Me.ColumnHeader40.Width = 100
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "Range"
        Me.ColumnHeader41.Width = 100
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "Offset"
        Me.ColumnHeader42.Width = 100
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "Std Error"
        Me.ColumnHeader44.Width = 100
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "Run"
        Me.ColumnHeader45.Width = 60
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(8, 487)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(120, 23)
        Me.Button41.TabIndex = 10
        Me.Button41.Text = "Reset Tables"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(134, 487)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(120, 23)
        Me.Button20.TabIndex = 11
        Me.Button20.Text = "Plot Phases"
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(260, 487)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(120, 23)
        Me.Button42.TabIndex = 12
        Me.Button42.Text = "Export Text"
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(386, 487)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(120, 23)
        Me.Button40.TabIndex = 13
        Me.Button40.Text = "Export Excel"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.Chart6)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.Chart7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1352, 734)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Phase Charts"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Temperature"
        '
        'Chart6
        '
        ChartArea3.Name = "ChartArea1"
        Me.Chart6.ChartAreas.Add(ChartArea3)
        Me.Chart6.Location = New System.Drawing.Point(8, 26)
        Me.Chart6.Name = "Chart6"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series3.Name = "Series1"
        Series3.YValuesPerPoint = 3
        Me.Chart6.Series.Add(Series3)
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series4.Name = "Series2"
        Me.Chart6.Series.Add(Series4)
        Me.Chart6.Size = New System.Drawing.Size(664, 680)
        Me.Chart6.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(680, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Flux"
        '
        'Chart7
        '
        ChartArea4.Name = "ChartArea1"
        Me.Chart7.ChartAreas.Add(ChartArea4)
        Me.Chart7.Location = New System.Drawing.Point(680, 26)
        Me.Chart7.Name = "Chart7"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series5.Name = "Series1"
        Series5.YValuesPerPoint = 3
        Me.Chart7.Series.Add(Series5)
        Series6.ChartArea = "ChartArea1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series6.Name = "Series2"
        Me.Chart7.Series.Add(Series6)
        Me.Chart7.Size = New System.Drawing.Size(664, 680)
        Me.Chart7.TabIndex = 3
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.TextBox7)
        Me.TabPage4.Controls.Add(Me.ComboBox9)
        Me.TabPage4.Controls.Add(Me.Button37)
        Me.TabPage4.Controls.Add(Me.Button11)
        Me.TabPage4.Controls.Add(Me.Button15)
        Me.TabPage4.Controls.Add(Me.Button23)
        Me.TabPage4.Controls.Add(Me.Button16)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.ListView10)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.ListView11)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.ListView12)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.Chart4)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Chart3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1352, 734)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Runs"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Run"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(40, 8)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(50, 20)
        Me.TextBox7.TabIndex = 1
        Me.TextBox7.Text = "1"
        '
        'ComboBox9
        '
        Me.ComboBox9.Items.AddRange(New Object() {"Temperature vs Thermal Phase", "Flux Magnetic vs Thermal Phase", "All"})
        Me.ComboBox9.Location = New System.Drawing.Point(100, 8)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox9.TabIndex = 2
        Me.ComboBox9.Text = "All"
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(330, 7)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(130, 23)
        Me.Button37.TabIndex = 3
        Me.Button37.Text = "Add Run and Plot"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(466, 7)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 23)
        Me.Button11.TabIndex = 4
        Me.Button11.Text = "Add Run"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(562, 7)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(90, 23)
        Me.Button15.TabIndex = 5
        Me.Button15.Text = "Plot Runs"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(658, 7)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(130, 23)
        Me.Button23.TabIndex = 6
        Me.Button23.Text = "Clear Run Charts"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(794, 7)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(90, 23)
        Me.Button16.TabIndex = 7
        Me.Button16.Text = "Clear Runs"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(99, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Temperature runs"
        '
        'ListView10
        '
        Me.ListView10.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50})
        Me.ListView10.Location = New System.Drawing.Point(8, 58)
        Me.ListView10.Name = "ListView10"
        Me.ListView10.Size = New System.Drawing.Size(390, 200)
        Me.ListView10.TabIndex = 9
        Me.ListView10.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "Run"
        Me.ColumnHeader46.Width = 40
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "Denaturation"
        Me.ColumnHeader47.Width = 85
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "Annealing"
        Me.ColumnHeader48.Width = 85
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "Extension"
        Me.ColumnHeader49.Width = 85
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "Finishing"
        Me.ColumnHeader50.Width = 85
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(406, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Flux runs"
        '
        'ListView11
        '
        Me.ListView11.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53, Me.ColumnHeader56, Me.ColumnHeader57})
        Me.ListView11.Location = New System.Drawing.Point(406, 58)
        Me.ListView11.Name = "ListView11"
        Me.ListView11.Size = New System.Drawing.Size(390, 200)
        Me.ListView11.TabIndex = 11
        Me.ListView11.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "Run"
        Me.ColumnHeader51.Width = 40
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "Denaturation"
        Me.ColumnHeader52.Width = 85
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "Annealing"
        Me.ColumnHeader53.Width = 85
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "Extension"
        Me.ColumnHeader56.Width = 85
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "Finishing"
        Me.ColumnHeader57.Width = 85
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(804, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Summary"
        '
        'ListView12
        '
        Me.ListView12.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader58, Me.ColumnHeader59, Me.ColumnHeader60, Me.ColumnHeader61, Me.ColumnHeader62, Me.ColumnHeader63, Me.ColumnHeader64, Me.ColumnHeader65})
        Me.ListView12.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem31, ListViewItem32, ListViewItem33, ListViewItem34})
        Me.ListView12.Location = New System.Drawing.Point(804, 58)
        Me.ListView12.Name = "ListView12"
        Me.ListView12.Size = New System.Drawing.Size(540, 200)
        Me.ListView12.TabIndex = 13
        Me.ListView12.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader58
        '
        Me.ColumnHeader58.Text = "No"
        Me.ColumnHeader58.Width = 30
        '
        'ColumnHeader59
        '
        Me.ColumnHeader59.Text = "Phase"
        Me.ColumnHeader59.Width = 85
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = "Mean Temp"
        Me.ColumnHeader60.Width = 75
        '
        'ColumnHeader61
        '
        Me.ColumnHeader61.Text = "Mean Flux"
        Me.ColumnHeader61.Width = 75
        '
        'ColumnHeader62
        '
        Me.ColumnHeader62.Text = "SD Temp"
        Me.ColumnHeader62.Width = 65
        '
        'ColumnHeader63
        '
        Me.ColumnHeader63.Text = "SD Flux"
        Me.ColumnHeader63.Width = 65
        '
        'ColumnHeader64
        '
        Me.ColumnHeader64.Text = "SE Temp"
        Me.ColumnHeader64.Width = 65
        '
        'ColumnHeader65
        '
        Me.ColumnHeader65.Text = "SE Flux"
        Me.ColumnHeader65.Width = 65
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 268)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 13)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Temperature"
        '
        'Chart4
        '
        ChartArea5.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea5)
        Me.Chart4.Location = New System.Drawing.Point(8, 286)
        Me.Chart4.Name = "Chart4"
        Series7.ChartArea = "ChartArea1"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series7.Name = "Series1"
        Series7.YValuesPerPoint = 3
        Me.Chart4.Series.Add(Series7)
        Series8.ChartArea = "ChartArea1"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series8.Name = "Series2"
        Series8.YValuesPerPoint = 3
        Me.Chart4.Series.Add(Series8)
        Series9.ChartArea = "ChartArea1"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series9.Name = "Series3"
        Series9.YValuesPerPoint = 3
        Me.Chart4.Series.Add(Series9)
        Series10.ChartArea = "ChartArea1"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series10.Name = "Series4"
        Series10.YValuesPerPoint = 3
        Me.Chart4.Series.Add(Series10)
        Series11.ChartArea = "ChartArea1"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series11.Name = "Series5"
        Me.Chart4.Series.Add(Series11)
        Series12.ChartArea = "ChartArea1"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series12.Name = "Series6"
        Me.Chart4.Series.Add(Series12)
        Series13.ChartArea = "ChartArea1"
        Series13.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series13.Name = "Series7"
        Me.Chart4.Series.Add(Series13)
        Series14.ChartArea = "ChartArea1"
        Series14.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series14.Name = "Series8"
        Me.Chart4.Series.Add(Series14)
        Me.Chart4.Size = New System.Drawing.Size(664, 420)
        Me.Chart4.TabIndex = 15
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(680, 268)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(25, 13)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Flux"
        '
        'Chart3
        '
        ChartArea6.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea6)
        Me.Chart3.Location = New System.Drawing.Point(680, 286)
        Me.Chart3.Name = "Chart3"
        Series15.ChartArea = "ChartArea1"
        Series15.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series15.Name = "Series1"
        Series15.YValuesPerPoint = 3
        Me.Chart3.Series.Add(Series15)
        Series16.ChartArea = "ChartArea1"
        Series16.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series16.Name = "Series2"
        Series16.YValuesPerPoint = 3
        Me.Chart3.Series.Add(Series16)
        Series17.ChartArea = "ChartArea1"
        Series17.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series17.Name = "Series3"
        Series17.YValuesPerPoint = 3
        Me.Chart3.Series.Add(Series17)
        Series18.ChartArea = "ChartArea1"
        Series18.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.ErrorBar
        Series18.Name = "Series4"
        Series18.YValuesPerPoint = 3
        Me.Chart3.Series.Add(Series18)
        Series19.ChartArea = "ChartArea1"
        Series19.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series19.Name = "Series5"
        Me.Chart3.Series.Add(Series19)
        Series20.ChartArea = "ChartArea1"
        Series20.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series20.Name = "Series6"
        Me.Chart3.Series.Add(Series20)
        Series21.ChartArea = "ChartArea1"
        Series21.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series21.Name = "Series7"
        Me.Chart3.Series.Add(Series21)
        Series22.ChartArea = "ChartArea1"
        Series22.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series22.Name = "Series8"
        Me.Chart3.Series.Add(Series22)
        Me.Chart3.Size = New System.Drawing.Size(664, 420)
        Me.Chart3.TabIndex = 17
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadTimeout = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1360, 800)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form1"
        Me.Text = "Workbench"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Chart6 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ListView9 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader50 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader56 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader57 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader58 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader59 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader60 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader61 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader62 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader63 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader64 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader65 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
