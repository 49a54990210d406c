<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIdolBank
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIdolBank))
        Me.picIdol1 = New System.Windows.Forms.PictureBox
        Me.picIdol2 = New System.Windows.Forms.PictureBox
        Me.picIdol3 = New System.Windows.Forms.PictureBox
        Me.picIdol4 = New System.Windows.Forms.PictureBox
        Me.picIdol5 = New System.Windows.Forms.PictureBox
        Me.picIdol6 = New System.Windows.Forms.PictureBox
        Me.picIdol7 = New System.Windows.Forms.PictureBox
        Me.picIdol8 = New System.Windows.Forms.PictureBox
        Me.picIdol9 = New System.Windows.Forms.PictureBox
        Me.picMio = New System.Windows.Forms.PictureBox
        CType(Me.picIdol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIdol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIdol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIdol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIdol5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIdol6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIdol7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIdol8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIdol9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picIdol1
        '
        Me.picIdol1.Image = CType(resources.GetObject("picIdol1.Image"), System.Drawing.Image)
        Me.picIdol1.Location = New System.Drawing.Point(0, 0)
        Me.picIdol1.Name = "picIdol1"
        Me.picIdol1.Size = New System.Drawing.Size(64, 64)
        Me.picIdol1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol1.TabIndex = 0
        Me.picIdol1.TabStop = False
        '
        'picIdol2
        '
        Me.picIdol2.Image = CType(resources.GetObject("picIdol2.Image"), System.Drawing.Image)
        Me.picIdol2.Location = New System.Drawing.Point(68, 0)
        Me.picIdol2.Name = "picIdol2"
        Me.picIdol2.Size = New System.Drawing.Size(64, 64)
        Me.picIdol2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol2.TabIndex = 0
        Me.picIdol2.TabStop = False
        '
        'picIdol3
        '
        Me.picIdol3.Image = CType(resources.GetObject("picIdol3.Image"), System.Drawing.Image)
        Me.picIdol3.Location = New System.Drawing.Point(136, 0)
        Me.picIdol3.Name = "picIdol3"
        Me.picIdol3.Size = New System.Drawing.Size(64, 64)
        Me.picIdol3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol3.TabIndex = 0
        Me.picIdol3.TabStop = False
        '
        'picIdol4
        '
        Me.picIdol4.Image = CType(resources.GetObject("picIdol4.Image"), System.Drawing.Image)
        Me.picIdol4.Location = New System.Drawing.Point(204, 0)
        Me.picIdol4.Name = "picIdol4"
        Me.picIdol4.Size = New System.Drawing.Size(64, 64)
        Me.picIdol4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol4.TabIndex = 0
        Me.picIdol4.TabStop = False
        '
        'picIdol5
        '
        Me.picIdol5.Image = CType(resources.GetObject("picIdol5.Image"), System.Drawing.Image)
        Me.picIdol5.Location = New System.Drawing.Point(272, 0)
        Me.picIdol5.Name = "picIdol5"
        Me.picIdol5.Size = New System.Drawing.Size(64, 64)
        Me.picIdol5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol5.TabIndex = 0
        Me.picIdol5.TabStop = False
        '
        'picIdol6
        '
        Me.picIdol6.Image = CType(resources.GetObject("picIdol6.Image"), System.Drawing.Image)
        Me.picIdol6.Location = New System.Drawing.Point(0, 72)
        Me.picIdol6.Name = "picIdol6"
        Me.picIdol6.Size = New System.Drawing.Size(64, 64)
        Me.picIdol6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol6.TabIndex = 0
        Me.picIdol6.TabStop = False
        '
        'picIdol7
        '
        Me.picIdol7.Image = CType(resources.GetObject("picIdol7.Image"), System.Drawing.Image)
        Me.picIdol7.Location = New System.Drawing.Point(68, 72)
        Me.picIdol7.Name = "picIdol7"
        Me.picIdol7.Size = New System.Drawing.Size(64, 64)
        Me.picIdol7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol7.TabIndex = 0
        Me.picIdol7.TabStop = False
        '
        'picIdol8
        '
        Me.picIdol8.Image = CType(resources.GetObject("picIdol8.Image"), System.Drawing.Image)
        Me.picIdol8.Location = New System.Drawing.Point(136, 72)
        Me.picIdol8.Name = "picIdol8"
        Me.picIdol8.Size = New System.Drawing.Size(64, 64)
        Me.picIdol8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol8.TabIndex = 0
        Me.picIdol8.TabStop = False
        '
        'picIdol9
        '
        Me.picIdol9.Image = CType(resources.GetObject("picIdol9.Image"), System.Drawing.Image)
        Me.picIdol9.Location = New System.Drawing.Point(204, 72)
        Me.picIdol9.Name = "picIdol9"
        Me.picIdol9.Size = New System.Drawing.Size(64, 64)
        Me.picIdol9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIdol9.TabIndex = 0
        Me.picIdol9.TabStop = False
        '
        'picMio
        '
        Me.picMio.Image = CType(resources.GetObject("picMio.Image"), System.Drawing.Image)
        Me.picMio.Location = New System.Drawing.Point(272, 72)
        Me.picMio.Name = "picMio"
        Me.picMio.Size = New System.Drawing.Size(64, 64)
        Me.picMio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMio.TabIndex = 0
        Me.picMio.TabStop = False
        '
        'frmIdolBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(343, 148)
        Me.ControlBox = False
        Me.Controls.Add(Me.picMio)
        Me.Controls.Add(Me.picIdol9)
        Me.Controls.Add(Me.picIdol8)
        Me.Controls.Add(Me.picIdol7)
        Me.Controls.Add(Me.picIdol6)
        Me.Controls.Add(Me.picIdol5)
        Me.Controls.Add(Me.picIdol4)
        Me.Controls.Add(Me.picIdol3)
        Me.Controls.Add(Me.picIdol2)
        Me.Controls.Add(Me.picIdol1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIdolBank"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "frmIdolBank"
        CType(Me.picIdol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIdol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIdol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIdol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIdol5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIdol6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIdol7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIdol8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIdol9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picIdol1 As System.Windows.Forms.PictureBox
    Friend WithEvents picIdol2 As System.Windows.Forms.PictureBox
    Friend WithEvents picIdol3 As System.Windows.Forms.PictureBox
    Friend WithEvents picIdol4 As System.Windows.Forms.PictureBox
    Friend WithEvents picIdol5 As System.Windows.Forms.PictureBox
    Friend WithEvents picIdol6 As System.Windows.Forms.PictureBox
    Friend WithEvents picIdol7 As System.Windows.Forms.PictureBox
    Friend WithEvents picIdol8 As System.Windows.Forms.PictureBox
    Friend WithEvents picIdol9 As System.Windows.Forms.PictureBox
    Friend WithEvents picMio As System.Windows.Forms.PictureBox
End Class
