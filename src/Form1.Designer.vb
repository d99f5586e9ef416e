<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdobnxls = New System.Windows.Forms.RadioButton()
        Me.rdobnxlsx = New System.Windows.Forms.RadioButton()
        Me.rdobnxlsm = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lvwMain = New System.Windows.Forms.ListView()
        Me.clmhdNum = CType((New System.Windows.Forms.ColumnHeader()), System.Windows.Forms.ColumnHeader)
        Me.clmhdName = CType((New System.Windows.Forms.ColumnHeader()), System.Windows.Forms.ColumnHeader)
        Me.clmhdResult = CType((New System.Windows.Forms.ColumnHeader()), System.Windows.Forms.ColumnHeader)
        Me.clmhdPath = CType((New System.Windows.Forms.ColumnHeader()), System.Windows.Forms.ColumnHeader)
        Me.clr = New System.Windows.Forms.Button()
        Me.rdobnxlsb = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(500, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "执行转换"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(10, 428)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "准备好了......"
        '
        'rdobnxls
        '
        Me.rdobnxls.AutoSize = True
        Me.rdobnxls.BackColor = System.Drawing.Color.Transparent
        Me.rdobnxls.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rdobnxls.Location = New System.Drawing.Point(91, 24)
        Me.rdobnxls.Name = "rdobnxls"
        Me.rdobnxls.Size = New System.Drawing.Size(51, 16)
        Me.rdobnxls.TabIndex = 5
        Me.rdobnxls.TabStop = True
        Me.rdobnxls.Text = ".xls"
        Me.rdobnxls.UseVisualStyleBackColor = False
        '
        'rdobnxlsx
        '
        Me.rdobnxlsx.AutoSize = True
        Me.rdobnxlsx.BackColor = System.Drawing.Color.Transparent
        Me.rdobnxlsx.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rdobnxlsx.Location = New System.Drawing.Point(184, 24)
        Me.rdobnxlsx.Name = "rdobnxlsx"
        Me.rdobnxlsx.Size = New System.Drawing.Size(58, 16)
        Me.rdobnxlsx.TabIndex = 6
        Me.rdobnxlsx.TabStop = True
        Me.rdobnxlsx.Text = ".xlsx"
        Me.rdobnxlsx.UseVisualStyleBackColor = False
        '
        'rdobnxlsm
        '
        Me.rdobnxlsm.AutoSize = True
        Me.rdobnxlsm.BackColor = System.Drawing.Color.Transparent
        Me.rdobnxlsm.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rdobnxlsm.Location = New System.Drawing.Point(278, 24)
        Me.rdobnxlsm.Name = "rdobnxlsm"
        Me.rdobnxlsm.Size = New System.Drawing.Size(58, 16)
        Me.rdobnxlsm.TabIndex = 7
        Me.rdobnxlsm.TabStop = True
        Me.rdobnxlsm.Text = ".xlsm"
        Me.rdobnxlsm.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "目标格式："
        '
        'lvwMain
        '
        Me.lvwMain.AllowDrop = True
        Me.lvwMain.BackColor = System.Drawing.Color.White
        Me.lvwMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmhdNum, Me.clmhdName, Me.clmhdResult, Me.clmhdPath})
        Me.lvwMain.HideSelection = False
        Me.lvwMain.Location = New System.Drawing.Point(12, 58)
        Me.lvwMain.Name = "lvwMain"
        Me.lvwMain.Size = New System.Drawing.Size(785, 356)
        Me.lvwMain.TabIndex = 9
        Me.lvwMain.UseCompatibleStateImageBehavior = False
        Me.lvwMain.View = System.Windows.Forms.View.Details
        '
        'clmhdNum
        '
        Me.clmhdNum.Text = "序号"
        Me.clmhdNum.Width = 50
        '
        'clmhdName
        '
        Me.clmhdName.Text = "工作簿名"
        Me.clmhdName.Width = 268
        '
        'clmhdResult
        '
        Me.clmhdResult.Text = "处理结果"
        Me.clmhdResult.Width = 158
        '
        'clmhdPath
        '
        Me.clmhdPath.Text = "地址"
        Me.clmhdPath.Width = 308
        '
        'clr
        '
        Me.clr.BackColor = System.Drawing.Color.Transparent
        Me.clr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.clr.ForeColor = System.Drawing.Color.Black
        Me.clr.Location = New System.Drawing.Point(662, 16)
        Me.clr.Name = "clr"
        Me.clr.Size = New System.Drawing.Size(125, 32)
        Me.clr.TabIndex = 11
        Me.clr.Text = "清除列表"
        Me.clr.UseVisualStyleBackColor = False
        '
        'rdobnxlsb
        '
        Me.rdobnxlsb.AutoSize = True
        Me.rdobnxlsb.BackColor = System.Drawing.Color.Transparent
        Me.rdobnxlsb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rdobnxlsb.Location = New System.Drawing.Point(375, 24)
        Me.rdobnxlsb.Name = "rdobnxlsb"
        Me.rdobnxlsb.Size = New System.Drawing.Size(58, 16)
        Me.rdobnxlsb.TabIndex = 12
        Me.rdobnxlsb.TabStop = True
        Me.rdobnxlsb.Text = ".xlsb"
        Me.rdobnxlsb.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(809, 449)
        Me.Controls.Add(Me.rdobnxlsb)
        Me.Controls.Add(Me.clr)
        Me.Controls.Add(Me.lvwMain)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.rdobnxlsm)
        Me.Controls.Add(Me.rdobnxlsx)
        Me.Controls.Add(Me.rdobnxls)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "白鲸表格格式批量转换(官网下载：www.tool-site.example)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdobnxls As System.Windows.Forms.RadioButton
    Friend WithEvents rdobnxlsx As System.Windows.Forms.RadioButton
    Friend WithEvents rdobnxlsm As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lvwMain As System.Windows.Forms.ListView
    Friend WithEvents clmhdNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhdName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmhdResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents clr As System.Windows.Forms.Button
    Friend WithEvents clmhdPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents rdobnxlsb As System.Windows.Forms.RadioButton

End Class
