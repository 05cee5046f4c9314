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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.gs = New System.Windows.Forms.TextBox()
        Me.sl = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.jg = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ml = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.jd = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(192, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "搜索"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'gs
        '
        Me.gs.Location = New System.Drawing.Point(69, 33)
        Me.gs.Name = "gs"
        Me.gs.Size = New System.Drawing.Size(117, 21)
        Me.gs.TabIndex = 1
        Me.gs.Text = "jpg"
        '
        'sl
        '
        Me.sl.AutoSize = True
        Me.sl.Location = New System.Drawing.Point(69, 89)
        Me.sl.Name = "sl"
        Me.sl.Size = New System.Drawing.Size(0, 12)
        Me.sl.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(574, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 70)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "删除（回收站）"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'jg
        '
        Me.jg.FormattingEnabled = True
        Me.jg.ItemHeight = 12
        Me.jg.Location = New System.Drawing.Point(12, 106)
        Me.jg.Name = "jg"
        Me.jg.Size = New System.Drawing.Size(718, 208)
        Me.jg.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "文件格式"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "搜索结果"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(655, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 70)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "彻底删除"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ml
        '
        Me.ml.Location = New System.Drawing.Point(69, 6)
        Me.ml.Name = "ml"
        Me.ml.Size = New System.Drawing.Size(580, 21)
        Me.ml.TabIndex = 1
        Me.ml.Text = "C:\Users\Administrator\Desktop\图片世界 - 副本"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "搜索目录"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(655, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 25)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(230, 317)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(282, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'jd
        '
        Me.jd.Location = New System.Drawing.Point(12, 332)
        Me.jd.Name = "jd"
        Me.jd.Size = New System.Drawing.Size(718, 12)
        Me.jd.TabIndex = 6
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 354)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.jd)
        Me.Controls.Add(Me.jg)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.sl)
        Me.Controls.Add(Me.ml)
        Me.Controls.Add(Me.gs)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "文件批量删除工具-测试版"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents gs As System.Windows.Forms.TextBox
    Friend WithEvents sl As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents jg As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ml As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents jd As System.Windows.Forms.ProgressBar
    Private WithEvents Label1 As System.Windows.Forms.Label

End Class
