<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.rdoFileMode = New System.Windows.Forms.RadioButton()
        Me.rdoFolderMode = New System.Windows.Forms.RadioButton()
        Me.grpFileChange = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numMinute = New System.Windows.Forms.NumericUpDown()
        Me.rdoMinutes = New System.Windows.Forms.RadioButton()
        Me.rdoHour = New System.Windows.Forms.RadioButton()
        Me.rdoDay = New System.Windows.Forms.RadioButton()
        Me.chkCalender = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoYoko = New System.Windows.Forms.RadioButton()
        Me.rdoTate = New System.Windows.Forms.RadioButton()
        Me.rdoAuto = New System.Windows.Forms.RadioButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.試用制限の解除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFileSelect = New System.Windows.Forms.Button()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.btnFolderSelect = New System.Windows.Forms.Button()
        Me.txtFolderPath = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rdoLarge = New System.Windows.Forms.RadioButton()
        Me.rdoMidium = New System.Windows.Forms.RadioButton()
        Me.rdoSmall = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdoTogetsu = New System.Windows.Forms.RadioButton()
        Me.rdoTogetsuJigetsu = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoRightBottom = New System.Windows.Forms.RadioButton()
        Me.rdoRightTop = New System.Windows.Forms.RadioButton()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.grpFileChange.SuspendLayout()
        CType(Me.numMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1, Me.ToolStripSeparator1, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(171, 75)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 19)
        Me.ToolStripTextBox1.Text = "写真de壁紙カレンダー"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(167, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem1.Text = "設定画面を表示する"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(170, 22)
        Me.ToolStripMenuItem2.Text = "終了する"
        '
        'Timer1
        '
        '
        'rdoFileMode
        '
        Me.rdoFileMode.AutoSize = True
        Me.rdoFileMode.Location = New System.Drawing.Point(134, 16)
        Me.rdoFileMode.Name = "rdoFileMode"
        Me.rdoFileMode.Size = New System.Drawing.Size(109, 16)
        Me.rdoFileMode.TabIndex = 11
        Me.rdoFileMode.Text = "ファイル指定モード"
        Me.rdoFileMode.UseVisualStyleBackColor = True
        '
        'rdoFolderMode
        '
        Me.rdoFolderMode.AutoSize = True
        Me.rdoFolderMode.Checked = True
        Me.rdoFolderMode.Location = New System.Drawing.Point(8, 16)
        Me.rdoFolderMode.Name = "rdoFolderMode"
        Me.rdoFolderMode.Size = New System.Drawing.Size(110, 16)
        Me.rdoFolderMode.TabIndex = 10
        Me.rdoFolderMode.TabStop = True
        Me.rdoFolderMode.Text = "フォルダ指定モード"
        Me.rdoFolderMode.UseVisualStyleBackColor = True
        '
        'grpFileChange
        '
        Me.grpFileChange.Controls.Add(Me.Label3)
        Me.grpFileChange.Controls.Add(Me.numMinute)
        Me.grpFileChange.Controls.Add(Me.rdoMinutes)
        Me.grpFileChange.Controls.Add(Me.rdoHour)
        Me.grpFileChange.Controls.Add(Me.rdoDay)
        Me.grpFileChange.Location = New System.Drawing.Point(192, 148)
        Me.grpFileChange.Name = "grpFileChange"
        Me.grpFileChange.Size = New System.Drawing.Size(180, 84)
        Me.grpFileChange.TabIndex = 16
        Me.grpFileChange.TabStop = False
        Me.grpFileChange.Text = "変更タイミング"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(157, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "分"
        '
        'numMinute
        '
        Me.numMinute.Location = New System.Drawing.Point(117, 61)
        Me.numMinute.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numMinute.Name = "numMinute"
        Me.numMinute.Size = New System.Drawing.Size(40, 19)
        Me.numMinute.TabIndex = 25
        Me.numMinute.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMinute.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rdoMinutes
        '
        Me.rdoMinutes.AutoSize = True
        Me.rdoMinutes.Location = New System.Drawing.Point(6, 62)
        Me.rdoMinutes.Name = "rdoMinutes"
        Me.rdoMinutes.Size = New System.Drawing.Size(105, 16)
        Me.rdoMinutes.TabIndex = 2
        Me.rdoMinutes.Text = "n分毎に変更する"
        Me.rdoMinutes.UseVisualStyleBackColor = True
        '
        'rdoHour
        '
        Me.rdoHour.AutoSize = True
        Me.rdoHour.Location = New System.Drawing.Point(6, 40)
        Me.rdoHour.Name = "rdoHour"
        Me.rdoHour.Size = New System.Drawing.Size(123, 16)
        Me.rdoHour.TabIndex = 1
        Me.rdoHour.Text = "一時間毎に変更する"
        Me.rdoHour.UseVisualStyleBackColor = True
        '
        'rdoDay
        '
        Me.rdoDay.AutoSize = True
        Me.rdoDay.Checked = True
        Me.rdoDay.Location = New System.Drawing.Point(6, 18)
        Me.rdoDay.Name = "rdoDay"
        Me.rdoDay.Size = New System.Drawing.Size(90, 16)
        Me.rdoDay.TabIndex = 0
        Me.rdoDay.TabStop = True
        Me.rdoDay.Text = "毎日変更する"
        Me.rdoDay.UseVisualStyleBackColor = True
        '
        'chkCalender
        '
        Me.chkCalender.AutoSize = True
        Me.chkCalender.Checked = True
        Me.chkCalender.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCalender.Location = New System.Drawing.Point(9, 18)
        Me.chkCalender.Name = "chkCalender"
        Me.chkCalender.Size = New System.Drawing.Size(113, 16)
        Me.chkCalender.TabIndex = 17
        Me.chkCalender.Text = "カレンダー表示する"
        Me.chkCalender.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoYoko)
        Me.GroupBox1.Controls.Add(Me.rdoTate)
        Me.GroupBox1.Controls.Add(Me.rdoAuto)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 147)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 85)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "調整方法"
        '
        'rdoYoko
        '
        Me.rdoYoko.AutoSize = True
        Me.rdoYoko.Location = New System.Drawing.Point(12, 63)
        Me.rdoYoko.Name = "rdoYoko"
        Me.rdoYoko.Size = New System.Drawing.Size(156, 16)
        Me.rdoYoko.TabIndex = 2
        Me.rdoYoko.Text = "デスクトップの横幅にあわせる"
        Me.rdoYoko.UseVisualStyleBackColor = True
        '
        'rdoTate
        '
        Me.rdoTate.AutoSize = True
        Me.rdoTate.Location = New System.Drawing.Point(12, 40)
        Me.rdoTate.Name = "rdoTate"
        Me.rdoTate.Size = New System.Drawing.Size(152, 16)
        Me.rdoTate.TabIndex = 1
        Me.rdoTate.Text = "デスクトップの高さにあわせる"
        Me.rdoTate.UseVisualStyleBackColor = True
        '
        'rdoAuto
        '
        Me.rdoAuto.AutoSize = True
        Me.rdoAuto.Checked = True
        Me.rdoAuto.Location = New System.Drawing.Point(12, 19)
        Me.rdoAuto.Name = "rdoAuto"
        Me.rdoAuto.Size = New System.Drawing.Size(90, 16)
        Me.rdoAuto.TabIndex = 0
        Me.rdoAuto.TabStop = True
        Me.rdoAuto.Text = "自動調整する"
        Me.rdoAuto.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.バージョン情報ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(381, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.試用制限の解除ToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '試用制限の解除ToolStripMenuItem
        '
        Me.試用制限の解除ToolStripMenuItem.Name = "試用制限の解除ToolStripMenuItem"
        Me.試用制限の解除ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.試用制限の解除ToolStripMenuItem.Text = "使用制限の解除"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&E)"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoFileMode)
        Me.GroupBox3.Controls.Add(Me.rdoFolderMode)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 27)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 38)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "モード設定"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.btnFileSelect)
        Me.GroupBox4.Controls.Add(Me.txtFilePath)
        Me.GroupBox4.Controls.Add(Me.btnFolderSelect)
        Me.GroupBox4.Controls.Add(Me.txtFolderPath)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 70)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(366, 71)
        Me.GroupBox4.TabIndex = 22
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "フォルダ／ファイル指定"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "ファイル"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "フォルダ"
        '
        'btnFileSelect
        '
        Me.btnFileSelect.Location = New System.Drawing.Point(306, 38)
        Me.btnFileSelect.Name = "btnFileSelect"
        Me.btnFileSelect.Size = New System.Drawing.Size(46, 23)
        Me.btnFileSelect.TabIndex = 3
        Me.btnFileSelect.Text = "参照"
        Me.btnFileSelect.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(48, 40)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(252, 19)
        Me.txtFilePath.TabIndex = 2
        '
        'btnFolderSelect
        '
        Me.btnFolderSelect.Location = New System.Drawing.Point(306, 14)
        Me.btnFolderSelect.Name = "btnFolderSelect"
        Me.btnFolderSelect.Size = New System.Drawing.Size(46, 23)
        Me.btnFolderSelect.TabIndex = 1
        Me.btnFolderSelect.Text = "参照"
        Me.btnFolderSelect.UseVisualStyleBackColor = True
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Location = New System.Drawing.Point(48, 16)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.Size = New System.Drawing.Size(252, 19)
        Me.txtFolderPath.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rdoLarge)
        Me.GroupBox5.Controls.Add(Me.rdoMidium)
        Me.GroupBox5.Controls.Add(Me.rdoSmall)
        Me.GroupBox5.Controls.Add(Me.Panel2)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Controls.Add(Me.chkCalender)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 241)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(243, 107)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "カレンダー設定"
        '
        'rdoLarge
        '
        Me.rdoLarge.AutoSize = True
        Me.rdoLarge.Location = New System.Drawing.Point(12, 84)
        Me.rdoLarge.Name = "rdoLarge"
        Me.rdoLarge.Size = New System.Drawing.Size(35, 16)
        Me.rdoLarge.TabIndex = 24
        Me.rdoLarge.Text = "大"
        Me.rdoLarge.UseVisualStyleBackColor = True
        '
        'rdoMidium
        '
        Me.rdoMidium.AutoSize = True
        Me.rdoMidium.Location = New System.Drawing.Point(53, 84)
        Me.rdoMidium.Name = "rdoMidium"
        Me.rdoMidium.Size = New System.Drawing.Size(35, 16)
        Me.rdoMidium.TabIndex = 23
        Me.rdoMidium.Text = "中"
        Me.rdoMidium.UseVisualStyleBackColor = True
        '
        'rdoSmall
        '
        Me.rdoSmall.AutoSize = True
        Me.rdoSmall.Checked = True
        Me.rdoSmall.Location = New System.Drawing.Point(94, 84)
        Me.rdoSmall.Name = "rdoSmall"
        Me.rdoSmall.Size = New System.Drawing.Size(35, 16)
        Me.rdoSmall.TabIndex = 22
        Me.rdoSmall.TabStop = True
        Me.rdoSmall.Text = "小"
        Me.rdoSmall.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rdoTogetsu)
        Me.Panel2.Controls.Add(Me.rdoTogetsuJigetsu)
        Me.Panel2.Location = New System.Drawing.Point(9, 59)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(155, 21)
        Me.Panel2.TabIndex = 21
        '
        'rdoTogetsu
        '
        Me.rdoTogetsu.AutoSize = True
        Me.rdoTogetsu.Checked = True
        Me.rdoTogetsu.Location = New System.Drawing.Point(3, 3)
        Me.rdoTogetsu.Name = "rdoTogetsu"
        Me.rdoTogetsu.Size = New System.Drawing.Size(47, 16)
        Me.rdoTogetsu.TabIndex = 18
        Me.rdoTogetsu.TabStop = True
        Me.rdoTogetsu.Text = "当月"
        Me.rdoTogetsu.UseVisualStyleBackColor = True
        '
        'rdoTogetsuJigetsu
        '
        Me.rdoTogetsuJigetsu.AutoSize = True
        Me.rdoTogetsuJigetsu.Location = New System.Drawing.Point(57, 3)
        Me.rdoTogetsuJigetsu.Name = "rdoTogetsuJigetsu"
        Me.rdoTogetsuJigetsu.Size = New System.Drawing.Size(77, 16)
        Me.rdoTogetsuJigetsu.TabIndex = 19
        Me.rdoTogetsuJigetsu.Text = "当月・次月"
        Me.rdoTogetsuJigetsu.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdoRightBottom)
        Me.Panel1.Controls.Add(Me.rdoRightTop)
        Me.Panel1.Location = New System.Drawing.Point(9, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(155, 21)
        Me.Panel1.TabIndex = 20
        '
        'rdoRightBottom
        '
        Me.rdoRightBottom.AutoSize = True
        Me.rdoRightBottom.Checked = True
        Me.rdoRightBottom.Location = New System.Drawing.Point(3, 3)
        Me.rdoRightBottom.Name = "rdoRightBottom"
        Me.rdoRightBottom.Size = New System.Drawing.Size(47, 16)
        Me.rdoRightBottom.TabIndex = 18
        Me.rdoRightBottom.TabStop = True
        Me.rdoRightBottom.Text = "右下"
        Me.rdoRightBottom.UseVisualStyleBackColor = True
        '
        'rdoRightTop
        '
        Me.rdoRightTop.AutoSize = True
        Me.rdoRightTop.Location = New System.Drawing.Point(57, 3)
        Me.rdoRightTop.Name = "rdoRightTop"
        Me.rdoRightTop.Size = New System.Drawing.Size(47, 16)
        Me.rdoRightTop.TabIndex = 19
        Me.rdoRightTop.Text = "右上"
        Me.rdoRightTop.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(297, 325)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 24
        Me.btnSubmit.Text = "実行"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 357)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grpFileChange)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.Text = "Form1"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip1.PerformLayout()
        Me.grpFileChange.ResumeLayout(False)
        Me.grpFileChange.PerformLayout()
        CType(Me.numMinute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents rdoFileMode As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFolderMode As System.Windows.Forms.RadioButton
    Friend WithEvents grpFileChange As System.Windows.Forms.GroupBox
    Friend WithEvents rdoMinutes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHour As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDay As System.Windows.Forms.RadioButton
    Friend WithEvents chkCalender As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFileSelect As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnFolderSelect As System.Windows.Forms.Button
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rdoTogetsu As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTogetsuJigetsu As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoRightBottom As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRightTop As System.Windows.Forms.RadioButton
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents rdoLarge As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMidium As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSmall As System.Windows.Forms.RadioButton
    Friend WithEvents numMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents 試用制限の解除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdoYoko As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTate As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAuto As System.Windows.Forms.RadioButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

End Class
