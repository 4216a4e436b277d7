<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Main
  Inherits RalvibexVbLib.RalvibexVbForm

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.RalvibexClock1 = New RalvibexVbLib.RalvibexClock()
    Me.RalvibexCalendar1 = New RalvibexVbLib.RalvibexCalendar()
    Me.TableLayoutTime = New System.Windows.Forms.TableLayoutPanel()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.tbHrs = New System.Windows.Forms.TextBox()
    Me.tbMin = New System.Windows.Forms.TextBox()
    Me.tbSec = New System.Windows.Forms.TextBox()
    Me.TableLayoutDate = New System.Windows.Forms.TableLayoutPanel()
    Me.tbYear = New System.Windows.Forms.TextBox()
    Me.tbMonth = New System.Windows.Forms.TextBox()
    Me.tbDay = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.cbStartStop = New System.Windows.Forms.Button()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.nudRowDistance = New System.Windows.Forms.NumericUpDown()
    Me.ltiTimeFormats = New RalvibexVbLib.ctlLabeledTextInputArray()
    Me.ctlLanguageSelector1 = New RalvibexVbLib.ctlLanguageSelector()
    Me.slFontSize = New System.Windows.Forms.TrackBar()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.TableLayoutTime.SuspendLayout()
    Me.TableLayoutDate.SuspendLayout()
    CType(Me.nudRowDistance, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.slFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.73203!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.26797!))
    Me.TableLayoutPanel1.Controls.Add(Me.RalvibexClock1, 1, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.RalvibexCalendar1, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutTime, 1, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutDate, 0, 1)
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 36)
    Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 2
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(382, 217)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'RalvibexClock1
    '
    Me.RalvibexClock1.AM_DisplayString = "AM"
    Me.RalvibexClock1.BackgroundActivated = True
    Me.RalvibexClock1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.RalvibexClock1.Location = New System.Drawing.Point(179, 1)
    Me.RalvibexClock1.Margin = New System.Windows.Forms.Padding(0)
    Me.RalvibexClock1.Name = "RalvibexClock1"
    Me.RalvibexClock1.PM_DisplayString = "PM"
    Me.RalvibexClock1.Size = New System.Drawing.Size(202, 179)
    Me.RalvibexClock1.TabIndex = 0
    Me.RalvibexClock1.TabStop = False
    Me.RalvibexClock1.Tag = ";#94#"
    '
    'RalvibexCalendar1
    '
    Me.RalvibexCalendar1.BackColor = System.Drawing.Color.Transparent
    Me.RalvibexCalendar1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.RalvibexCalendar1.ForeColor = System.Drawing.Color.Transparent
    Me.RalvibexCalendar1.Location = New System.Drawing.Point(1, 1)
    Me.RalvibexCalendar1.Margin = New System.Windows.Forms.Padding(0)
    Me.RalvibexCalendar1.MinimumSize = New System.Drawing.Size(16, 16)
    Me.RalvibexCalendar1.Name = "RalvibexCalendar1"
    Me.RalvibexCalendar1.Size = New System.Drawing.Size(177, 179)
    Me.RalvibexCalendar1.TabIndex = 1
    Me.RalvibexCalendar1.TabStop = False
    '
    'TableLayoutTime
    '
    Me.TableLayoutTime.ColumnCount = 5
    Me.TableLayoutTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.50275!))
    Me.TableLayoutTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.745874!))
    Me.TableLayoutTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.50275!))
    Me.TableLayoutTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.745874!))
    Me.TableLayoutTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.50275!))
    Me.TableLayoutTime.Controls.Add(Me.Label2, 1, 0)
    Me.TableLayoutTime.Controls.Add(Me.Label3, 3, 0)
    Me.TableLayoutTime.Controls.Add(Me.tbHrs, 0, 0)
    Me.TableLayoutTime.Controls.Add(Me.tbMin, 2, 0)
    Me.TableLayoutTime.Controls.Add(Me.tbSec, 4, 0)
    Me.TableLayoutTime.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutTime.Location = New System.Drawing.Point(179, 181)
    Me.TableLayoutTime.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutTime.Name = "TableLayoutTime"
    Me.TableLayoutTime.RowCount = 1
    Me.TableLayoutTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutTime.Size = New System.Drawing.Size(202, 35)
    Me.TableLayoutTime.TabIndex = 2
    '
    'Label2
    '
    Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(55, 0)
    Me.Label2.Margin = New System.Windows.Forms.Padding(0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(17, 35)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = ":"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(127, 0)
    Me.Label3.Margin = New System.Windows.Forms.Padding(0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(17, 35)
    Me.Label3.TabIndex = 1
    Me.Label3.Text = ":"
    '
    'tbHrs
    '
    Me.tbHrs.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tbHrs.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbHrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbHrs.Location = New System.Drawing.Point(0, 0)
    Me.tbHrs.Margin = New System.Windows.Forms.Padding(0)
    Me.tbHrs.MaxLength = 2
    Me.tbHrs.Name = "tbHrs"
    Me.tbHrs.Size = New System.Drawing.Size(55, 24)
    Me.tbHrs.TabIndex = 2
    Me.tbHrs.Text = "00"
    Me.tbHrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'tbMin
    '
    Me.tbMin.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tbMin.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbMin.Location = New System.Drawing.Point(72, 0)
    Me.tbMin.Margin = New System.Windows.Forms.Padding(0)
    Me.tbMin.MaxLength = 2
    Me.tbMin.Name = "tbMin"
    Me.tbMin.Size = New System.Drawing.Size(55, 24)
    Me.tbMin.TabIndex = 3
    Me.tbMin.Text = "00"
    Me.tbMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'tbSec
    '
    Me.tbSec.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tbSec.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbSec.Location = New System.Drawing.Point(144, 0)
    Me.tbSec.Margin = New System.Windows.Forms.Padding(0)
    Me.tbSec.MaxLength = 2
    Me.tbSec.Name = "tbSec"
    Me.tbSec.Size = New System.Drawing.Size(58, 24)
    Me.tbSec.TabIndex = 4
    Me.tbSec.Text = "00"
    Me.tbSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'TableLayoutDate
    '
    Me.TableLayoutDate.ColumnCount = 5
    Me.TableLayoutDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
    Me.TableLayoutDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
    Me.TableLayoutDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
    Me.TableLayoutDate.Controls.Add(Me.tbYear, 4, 0)
    Me.TableLayoutDate.Controls.Add(Me.tbMonth, 2, 0)
    Me.TableLayoutDate.Controls.Add(Me.tbDay, 0, 0)
    Me.TableLayoutDate.Controls.Add(Me.Label4, 1, 0)
    Me.TableLayoutDate.Controls.Add(Me.Label5, 3, 0)
    Me.TableLayoutDate.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutDate.Location = New System.Drawing.Point(1, 181)
    Me.TableLayoutDate.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutDate.Name = "TableLayoutDate"
    Me.TableLayoutDate.RowCount = 1
    Me.TableLayoutDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutDate.Size = New System.Drawing.Size(177, 35)
    Me.TableLayoutDate.TabIndex = 3
    '
    'tbYear
    '
    Me.tbYear.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tbYear.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbYear.Location = New System.Drawing.Point(104, 0)
    Me.tbYear.Margin = New System.Windows.Forms.Padding(0)
    Me.tbYear.MaxLength = 4
    Me.tbYear.Name = "tbYear"
    Me.tbYear.Size = New System.Drawing.Size(73, 24)
    Me.tbYear.TabIndex = 7
    Me.tbYear.Text = "0000"
    Me.tbYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'tbMonth
    '
    Me.tbMonth.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tbMonth.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbMonth.Location = New System.Drawing.Point(52, 0)
    Me.tbMonth.Margin = New System.Windows.Forms.Padding(0)
    Me.tbMonth.MaxLength = 2
    Me.tbMonth.Name = "tbMonth"
    Me.tbMonth.Size = New System.Drawing.Size(35, 24)
    Me.tbMonth.TabIndex = 5
    Me.tbMonth.Text = "00"
    Me.tbMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'tbDay
    '
    Me.tbDay.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tbDay.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbDay.Location = New System.Drawing.Point(0, 0)
    Me.tbDay.Margin = New System.Windows.Forms.Padding(0)
    Me.tbDay.MaxLength = 2
    Me.tbDay.Name = "tbDay"
    Me.tbDay.Size = New System.Drawing.Size(35, 24)
    Me.tbDay.TabIndex = 3
    Me.tbDay.Text = "00"
    Me.tbDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(35, 0)
    Me.Label4.Margin = New System.Windows.Forms.Padding(0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(17, 35)
    Me.Label4.TabIndex = 8
    Me.Label4.Text = "."
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(87, 0)
    Me.Label5.Margin = New System.Windows.Forms.Padding(0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(17, 35)
    Me.Label5.TabIndex = 9
    Me.Label5.Text = "."
    '
    'Label1
    '
    Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(0, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(681, 36)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Welcome - please select time..."
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Timer1
    '
    Me.Timer1.Enabled = True
    Me.Timer1.Interval = 1000
    '
    'cbStartStop
    '
    Me.cbStartStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cbStartStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbStartStop.Location = New System.Drawing.Point(681, 0)
    Me.cbStartStop.Name = "cbStartStop"
    Me.cbStartStop.Size = New System.Drawing.Size(55, 34)
    Me.cbStartStop.TabIndex = 3
    Me.cbStartStop.Text = "Stop"
    Me.cbStartStop.UseVisualStyleBackColor = False
    '
    'Label6
    '
    Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(409, 36)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(326, 16)
    Me.Label6.TabIndex = 5
    Me.Label6.Tag = "#5#"
    Me.Label6.Text = "Different Time Formats"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'nudRowDistance
    '
    Me.nudRowDistance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.nudRowDistance.Location = New System.Drawing.Point(682, 32)
    Me.nudRowDistance.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
    Me.nudRowDistance.Name = "nudRowDistance"
    Me.nudRowDistance.Size = New System.Drawing.Size(53, 20)
    Me.nudRowDistance.TabIndex = 6
    Me.nudRowDistance.Visible = False
    '
    'ltiTimeFormats
    '
    Me.ltiTimeFormats.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ltiTimeFormats.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ltiTimeFormats.LabelOffsetY = 3
    Me.ltiTimeFormats.LabelWidth = 140
    Me.ltiTimeFormats.Location = New System.Drawing.Point(382, 55)
    Me.ltiTimeFormats.Name = "ltiTimeFormats"
    Me.ltiTimeFormats.RowDistance = -1
    Me.ltiTimeFormats.Rows = 7
    Me.ltiTimeFormats.Size = New System.Drawing.Size(354, 197)
    Me.ltiTimeFormats.TabIndex = 4
    '
    'ctlLanguageSelector1
    '
    Me.ctlLanguageSelector1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ctlLanguageSelector1.ButtonCnt = 10
    Me.ctlLanguageSelector1.Location = New System.Drawing.Point(738, 0)
    Me.ctlLanguageSelector1.Name = "ctlLanguageSelector1"
    Me.ctlLanguageSelector1.Size = New System.Drawing.Size(56, 253)
    Me.ctlLanguageSelector1.TabIndex = 2
    Me.ctlLanguageSelector1.TabStop = False
    '
    'slFontSize
    '
    Me.slFontSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.slFontSize.AutoSize = False
    Me.slFontSize.BackColor = System.Drawing.SystemColors.Window
    Me.slFontSize.Location = New System.Drawing.Point(593, 4)
    Me.slFontSize.Maximum = 9
    Me.slFontSize.Name = "slFontSize"
    Me.slFontSize.Size = New System.Drawing.Size(84, 26)
    Me.slFontSize.TabIndex = 150
    Me.slFontSize.Tag = ""
    Me.slFontSize.Value = 3
    Me.slFontSize.Visible = False
    '
    'Main
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(794, 254)
    Me.Controls.Add(Me.slFontSize)
    Me.Controls.Add(Me.nudRowDistance)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.ltiTimeFormats)
    Me.Controls.Add(Me.cbStartStop)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ctlLanguageSelector1)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MinimizeBox = False
    Me.Name = "Main"
    Me.Tag = " Contoso Labs   -   #6#"
    Me.Text = " Contoso Labs   -   Calendar & Clock"
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.TableLayoutTime.ResumeLayout(False)
    Me.TableLayoutTime.PerformLayout()
    Me.TableLayoutDate.ResumeLayout(False)
    Me.TableLayoutDate.PerformLayout()
    CType(Me.nudRowDistance, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.slFontSize, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents RalvibexClock1 As RalvibexVbLib.RalvibexClock
  Friend WithEvents RalvibexCalendar1 As RalvibexVbLib.RalvibexCalendar
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ctlLanguageSelector1 As RalvibexVbLib.ctlLanguageSelector
  Friend WithEvents TableLayoutTime As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents tbHrs As System.Windows.Forms.TextBox
  Friend WithEvents tbMin As System.Windows.Forms.TextBox
  Friend WithEvents tbSec As System.Windows.Forms.TextBox
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents TableLayoutDate As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents tbYear As System.Windows.Forms.TextBox
  Friend WithEvents tbMonth As System.Windows.Forms.TextBox
  Friend WithEvents tbDay As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents cbStartStop As System.Windows.Forms.Button
  Friend WithEvents ltiTimeFormats As RalvibexVbLib.ctlLabeledTextInputArray
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents nudRowDistance As System.Windows.Forms.NumericUpDown
  Friend WithEvents slFontSize As System.Windows.Forms.TrackBar
End Class
