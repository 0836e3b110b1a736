<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FirstRun
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FirstRun))
        Me.DontShowAgainCheck = New System.Windows.Forms.CheckBox()
        Me.OKBtn = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.WhatsNewLabel = New System.Windows.Forms.Label()
        Me.CreditsTextLabel = New System.Windows.Forms.Label()
        Me.WhatsNewRTBox = New System.Windows.Forms.RichTextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DontShowAgainCheck
        '
        Me.DontShowAgainCheck.AutoSize = True
        Me.DontShowAgainCheck.Location = New System.Drawing.Point(136, 287)
        Me.DontShowAgainCheck.Name = "DontShowAgainCheck"
        Me.DontShowAgainCheck.Size = New System.Drawing.Size(127, 17)
        Me.DontShowAgainCheck.TabIndex = 0
        Me.DontShowAgainCheck.Text = "Don't show this again"
        Me.DontShowAgainCheck.UseVisualStyleBackColor = True
        '
        'OKBtn
        '
        Me.OKBtn.Location = New System.Drawing.Point(269, 283)
        Me.OKBtn.Name = "OKBtn"
        Me.OKBtn.Size = New System.Drawing.Size(75, 23)
        Me.OKBtn.TabIndex = 1
        Me.OKBtn.Text = "OK"
        Me.OKBtn.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.test2idk
        Me.PictureBox1.Location = New System.Drawing.Point(15, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(158, 125)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'WhatsNewLabel
        '
        Me.WhatsNewLabel.AutoSize = True
        Me.WhatsNewLabel.Location = New System.Drawing.Point(12, 149)
        Me.WhatsNewLabel.Name = "WhatsNewLabel"
        Me.WhatsNewLabel.Size = New System.Drawing.Size(68, 13)
        Me.WhatsNewLabel.TabIndex = 3
        Me.WhatsNewLabel.Text = "What's New:"
        '
        'CreditsTextLabel
        '
        Me.CreditsTextLabel.Location = New System.Drawing.Point(179, 12)
        Me.CreditsTextLabel.Name = "CreditsTextLabel"
        Me.CreditsTextLabel.Size = New System.Drawing.Size(165, 87)
        Me.CreditsTextLabel.TabIndex = 4
        Me.CreditsTextLabel.Text = "Coded by Norvaren"
        Me.CreditsTextLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WhatsNewRTBox
        '
        Me.WhatsNewRTBox.BackColor = System.Drawing.Color.Silver
        Me.WhatsNewRTBox.Location = New System.Drawing.Point(12, 165)
        Me.WhatsNewRTBox.Name = "WhatsNewRTBox"
        Me.WhatsNewRTBox.Size = New System.Drawing.Size(332, 112)
        Me.WhatsNewRTBox.TabIndex = 5
        Me.WhatsNewRTBox.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.kofi_button_dark
        Me.PictureBox2.Location = New System.Drawing.Point(179, 94)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(165, 35)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'FirstRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(356, 313)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.WhatsNewRTBox)
        Me.Controls.Add(Me.CreditsTextLabel)
        Me.Controls.Add(Me.WhatsNewLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.OKBtn)
        Me.Controls.Add(Me.DontShowAgainCheck)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FirstRun"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FirstRun"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DontShowAgainCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OKBtn As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents WhatsNewLabel As System.Windows.Forms.Label
    Friend WithEvents CreditsTextLabel As System.Windows.Forms.Label
    Friend WithEvents WhatsNewRTBox As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
