<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_validate = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bio2s = New System.Windows.Forms.CheckBox()
        Me.rpt = New System.Windows.Forms.CheckBox()
        Me.xml = New System.Windows.Forms.CheckBox()
        Me.h = New System.Windows.Forms.CheckBox()
        Me.hpp = New System.Windows.Forms.CheckBox()
        Me.cpp = New System.Windows.Forms.CheckBox()
        Me.cfg = New System.Windows.Forms.CheckBox()
        Me.ext = New System.Windows.Forms.CheckBox()
        Me.sqs = New System.Windows.Forms.CheckBox()
        Me.sqf = New System.Windows.Forms.CheckBox()
        Me.btn_assoc_all = New System.Windows.Forms.Button()
        Me.sqm = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.state = New System.Windows.Forms.Label()
        Me.stateDisp = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.groupBox_lang = New System.Windows.Forms.GroupBox()
        Me.lang_sel = New System.Windows.Forms.ComboBox()
        Me.skip_assoc = New System.Windows.Forms.CheckBox()
        Me.skip_lang = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.groupBox_lang.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_cancel
        '
        Me.btn_cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.Location = New System.Drawing.Point(9, 388)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(117, 25)
        Me.btn_cancel.TabIndex = 1
        Me.btn_cancel.Text = "Exit"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_validate
        '
        Me.btn_validate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_validate.Location = New System.Drawing.Point(159, 388)
        Me.btn_validate.Name = "btn_validate"
        Me.btn_validate.Size = New System.Drawing.Size(117, 25)
        Me.btn_validate.TabIndex = 4
        Me.btn_validate.Text = "Install"
        Me.btn_validate.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bio2s)
        Me.GroupBox1.Controls.Add(Me.rpt)
        Me.GroupBox1.Controls.Add(Me.xml)
        Me.GroupBox1.Controls.Add(Me.h)
        Me.GroupBox1.Controls.Add(Me.hpp)
        Me.GroupBox1.Controls.Add(Me.cpp)
        Me.GroupBox1.Controls.Add(Me.cfg)
        Me.GroupBox1.Controls.Add(Me.ext)
        Me.GroupBox1.Controls.Add(Me.sqs)
        Me.GroupBox1.Controls.Add(Me.sqf)
        Me.GroupBox1.Controls.Add(Me.btn_assoc_all)
        Me.GroupBox1.Controls.Add(Me.sqm)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 240)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(267, 117)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File type to associate"
        '
        'bio2s
        '
        Me.bio2s.AutoSize = True
        Me.bio2s.Checked = True
        Me.bio2s.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bio2s.Location = New System.Drawing.Point(128, 48)
        Me.bio2s.Name = "bio2s"
        Me.bio2s.Size = New System.Drawing.Size(62, 17)
        Me.bio2s.TabIndex = 27
        Me.bio2s.Text = ".bio2s"
        Me.bio2s.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bio2s.UseVisualStyleBackColor = True
        '
        'rpt
        '
        Me.rpt.AutoSize = True
        Me.rpt.Checked = True
        Me.rpt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rpt.Location = New System.Drawing.Point(128, 71)
        Me.rpt.Name = "rpt"
        Me.rpt.Size = New System.Drawing.Size(50, 17)
        Me.rpt.TabIndex = 26
        Me.rpt.Text = ".rpt"
        Me.rpt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rpt.UseVisualStyleBackColor = True
        '
        'xml
        '
        Me.xml.AutoSize = True
        Me.xml.Location = New System.Drawing.Point(196, 48)
        Me.xml.Name = "xml"
        Me.xml.Size = New System.Drawing.Size(50, 17)
        Me.xml.TabIndex = 25
        Me.xml.Text = ".xml"
        Me.xml.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.xml.UseVisualStyleBackColor = True
        '
        'h
        '
        Me.h.AutoSize = True
        Me.h.Checked = True
        Me.h.CheckState = System.Windows.Forms.CheckState.Checked
        Me.h.Location = New System.Drawing.Point(128, 94)
        Me.h.Name = "h"
        Me.h.Size = New System.Drawing.Size(38, 17)
        Me.h.TabIndex = 24
        Me.h.Text = ".h"
        Me.h.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.h.UseVisualStyleBackColor = True
        '
        'hpp
        '
        Me.hpp.AutoSize = True
        Me.hpp.Checked = True
        Me.hpp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hpp.Location = New System.Drawing.Point(72, 71)
        Me.hpp.Name = "hpp"
        Me.hpp.Size = New System.Drawing.Size(50, 17)
        Me.hpp.TabIndex = 23
        Me.hpp.Text = ".hpp"
        Me.hpp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hpp.UseVisualStyleBackColor = True
        '
        'cpp
        '
        Me.cpp.AutoSize = True
        Me.cpp.Checked = True
        Me.cpp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cpp.Location = New System.Drawing.Point(72, 48)
        Me.cpp.Name = "cpp"
        Me.cpp.Size = New System.Drawing.Size(50, 17)
        Me.cpp.TabIndex = 22
        Me.cpp.Text = ".cpp"
        Me.cpp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cpp.UseVisualStyleBackColor = True
        '
        'cfg
        '
        Me.cfg.AutoSize = True
        Me.cfg.Checked = True
        Me.cfg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cfg.Location = New System.Drawing.Point(196, 71)
        Me.cfg.Name = "cfg"
        Me.cfg.Size = New System.Drawing.Size(50, 17)
        Me.cfg.TabIndex = 21
        Me.cfg.Text = ".cfg"
        Me.cfg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cfg.UseVisualStyleBackColor = True
        '
        'ext
        '
        Me.ext.AutoSize = True
        Me.ext.Checked = True
        Me.ext.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ext.Location = New System.Drawing.Point(72, 94)
        Me.ext.Name = "ext"
        Me.ext.Size = New System.Drawing.Size(50, 17)
        Me.ext.TabIndex = 20
        Me.ext.Text = ".ext"
        Me.ext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ext.UseVisualStyleBackColor = True
        '
        'sqs
        '
        Me.sqs.AutoSize = True
        Me.sqs.Checked = True
        Me.sqs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sqs.Location = New System.Drawing.Point(6, 94)
        Me.sqs.Name = "sqs"
        Me.sqs.Size = New System.Drawing.Size(50, 17)
        Me.sqs.TabIndex = 19
        Me.sqs.Text = ".sqs"
        Me.sqs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sqs.UseVisualStyleBackColor = True
        '
        'sqf
        '
        Me.sqf.AutoSize = True
        Me.sqf.Checked = True
        Me.sqf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sqf.Location = New System.Drawing.Point(6, 71)
        Me.sqf.Name = "sqf"
        Me.sqf.Size = New System.Drawing.Size(50, 17)
        Me.sqf.TabIndex = 18
        Me.sqf.Text = ".sqf"
        Me.sqf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sqf.UseVisualStyleBackColor = True
        '
        'btn_assoc_all
        '
        Me.btn_assoc_all.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_assoc_all.Location = New System.Drawing.Point(6, 19)
        Me.btn_assoc_all.Name = "btn_assoc_all"
        Me.btn_assoc_all.Size = New System.Drawing.Size(255, 23)
        Me.btn_assoc_all.TabIndex = 17
        Me.btn_assoc_all.Text = "Select All"
        Me.btn_assoc_all.UseVisualStyleBackColor = True
        '
        'sqm
        '
        Me.sqm.AutoSize = True
        Me.sqm.Checked = True
        Me.sqm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sqm.Location = New System.Drawing.Point(6, 48)
        Me.sqm.Name = "sqm"
        Me.sqm.Size = New System.Drawing.Size(50, 17)
        Me.sqm.TabIndex = 16
        Me.sqm.Text = ".sqm"
        Me.sqm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sqm.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(267, 159)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Application Info"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(23, 137)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Label10"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Cache size: "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Label8"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Label7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Label6"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Label5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Target registry path:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Target version:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Current version:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current registry path:"
        '
        'btn_help
        '
        Me.btn_help.BackgroundImage = My.Resources.Resources.ico_help
        Me.btn_help.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_help.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Location = New System.Drawing.Point(254, 274)
        Me.btn_help.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(25, 25)
        Me.btn_help.TabIndex = 33
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'state
        '
        Me.state.AutoSize = True
        Me.state.Location = New System.Drawing.Point(9, 420)
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(43, 13)
        Me.state.TabIndex = 36
        Me.state.Text = "State:"
        '
        'stateDisp
        '
        Me.stateDisp.AutoSize = True
        Me.stateDisp.Location = New System.Drawing.Point(59, 420)
        Me.stateDisp.Name = "stateDisp"
        Me.stateDisp.Size = New System.Drawing.Size(43, 13)
        Me.stateDisp.TabIndex = 37
        Me.stateDisp.Text = "Label9"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(206, 420)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(70, 13)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 38
        Me.ProgressBar1.Value = 10
        '
        'groupBox_lang
        '
        Me.groupBox_lang.Controls.Add(Me.lang_sel)
        Me.groupBox_lang.Location = New System.Drawing.Point(12, 179)
        Me.groupBox_lang.Name = "groupBox_lang"
        Me.groupBox_lang.Size = New System.Drawing.Size(267, 55)
        Me.groupBox_lang.TabIndex = 39
        Me.groupBox_lang.TabStop = False
        Me.groupBox_lang.Text = "Language"
        '
        'lang_sel
        '
        Me.lang_sel.FormattingEnabled = True
        Me.lang_sel.Items.AddRange(New Object() {"English", "French"})
        Me.lang_sel.Location = New System.Drawing.Point(9, 20)
        Me.lang_sel.Name = "lang_sel"
        Me.lang_sel.Size = New System.Drawing.Size(252, 21)
        Me.lang_sel.TabIndex = 0
        '
        'skip_assoc
        '
        Me.skip_assoc.AutoSize = True
        Me.skip_assoc.Location = New System.Drawing.Point(12, 365)
        Me.skip_assoc.Name = "skip_assoc"
        Me.skip_assoc.Size = New System.Drawing.Size(116, 17)
        Me.skip_assoc.TabIndex = 40
        Me.skip_assoc.Text = "Skip file assoc"
        Me.skip_assoc.UseVisualStyleBackColor = True
        '
        'skip_lang
        '
        Me.skip_lang.AutoSize = True
        Me.skip_lang.Location = New System.Drawing.Point(127, 365)
        Me.skip_lang.Name = "skip_lang"
        Me.skip_lang.Size = New System.Drawing.Size(152, 17)
        Me.skip_lang.TabIndex = 41
        Me.skip_lang.Text = "Skip language setting"
        Me.skip_lang.UseVisualStyleBackColor = True
        '
        'main
        '
        Me.AcceptButton = Me.btn_validate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CancelButton = Me.btn_cancel
        Me.ClientSize = New System.Drawing.Size(288, 440)
        Me.Controls.Add(Me.skip_lang)
        Me.Controls.Add(Me.skip_assoc)
        Me.Controls.Add(Me.groupBox_lang)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.stateDisp)
        Me.Controls.Add(Me.state)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.btn_validate)
        Me.Controls.Add(Me.btn_cancel)
        Me.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Poseidon Tools: Installation"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.groupBox_lang.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_validate As System.Windows.Forms.Button
    Friend WithEvents btn_help As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bio2s As System.Windows.Forms.CheckBox
    Friend WithEvents rpt As System.Windows.Forms.CheckBox
    Friend WithEvents xml As System.Windows.Forms.CheckBox
    Friend WithEvents h As System.Windows.Forms.CheckBox
    Friend WithEvents hpp As System.Windows.Forms.CheckBox
    Friend WithEvents cpp As System.Windows.Forms.CheckBox
    Friend WithEvents cfg As System.Windows.Forms.CheckBox
    Friend WithEvents ext As System.Windows.Forms.CheckBox
    Friend WithEvents sqs As System.Windows.Forms.CheckBox
    Friend WithEvents sqf As System.Windows.Forms.CheckBox
    Friend WithEvents btn_assoc_all As System.Windows.Forms.Button
    Friend WithEvents sqm As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents state As System.Windows.Forms.Label
    Friend WithEvents stateDisp As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents groupBox_lang As System.Windows.Forms.GroupBox
    Friend WithEvents lang_sel As System.Windows.Forms.ComboBox
    Friend WithEvents skip_assoc As System.Windows.Forms.CheckBox
    Friend WithEvents skip_lang As System.Windows.Forms.CheckBox

End Class
