<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.btnUpLeft = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnUpRight = New System.Windows.Forms.Button()
        Me.btnLeft = New System.Windows.Forms.Button()
        Me.btnBurst = New System.Windows.Forms.Button()
        Me.btnRight = New System.Windows.Forms.Button()
        Me.btnDownLeft = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnDownRight = New System.Windows.Forms.Button()
        Me.btnSplit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnUpLeft
        '
        Me.btnUpLeft.Location = New System.Drawing.Point(12, 12)
        Me.btnUpLeft.Name = "btnUpLeft"
        Me.btnUpLeft.Size = New System.Drawing.Size(100, 40)
        Me.btnUpLeft.TabIndex = 0
        Me.btnUpLeft.Tag = "2"
        Me.btnUpLeft.Text = "Up-left"
        Me.btnUpLeft.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(118, 12)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(100, 40)
        Me.btnUp.TabIndex = 1
        Me.btnUp.Tag = "3"
        Me.btnUp.Text = "Up"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnUpRight
        '
        Me.btnUpRight.Location = New System.Drawing.Point(224, 12)
        Me.btnUpRight.Name = "btnUpRight"
        Me.btnUpRight.Size = New System.Drawing.Size(100, 40)
        Me.btnUpRight.TabIndex = 2
        Me.btnUpRight.Tag = "4"
        Me.btnUpRight.Text = "Up-right"
        Me.btnUpRight.UseVisualStyleBackColor = True
        '
        'btnLeft
        '
        Me.btnLeft.Location = New System.Drawing.Point(12, 58)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(100, 40)
        Me.btnLeft.TabIndex = 3
        Me.btnLeft.Tag = "5"
        Me.btnLeft.Text = "Left"
        Me.btnLeft.UseVisualStyleBackColor = True
        '
        'btnBurst
        '
        Me.btnBurst.Location = New System.Drawing.Point(118, 58)
        Me.btnBurst.Name = "btnBurst"
        Me.btnBurst.Size = New System.Drawing.Size(100, 40)
        Me.btnBurst.TabIndex = 4
        Me.btnBurst.Tag = "1"
        Me.btnBurst.Text = "Burst"
        Me.btnBurst.UseVisualStyleBackColor = True
        '
        'btnRight
        '
        Me.btnRight.Location = New System.Drawing.Point(224, 58)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(100, 40)
        Me.btnRight.TabIndex = 5
        Me.btnRight.Tag = "6"
        Me.btnRight.Text = "Right"
        Me.btnRight.UseVisualStyleBackColor = True
        '
        'btnDownLeft
        '
        Me.btnDownLeft.Location = New System.Drawing.Point(12, 104)
        Me.btnDownLeft.Name = "btnDownLeft"
        Me.btnDownLeft.Size = New System.Drawing.Size(100, 40)
        Me.btnDownLeft.TabIndex = 6
        Me.btnDownLeft.Tag = "7"
        Me.btnDownLeft.Text = "Down-left"
        Me.btnDownLeft.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(118, 104)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(100, 40)
        Me.btnDown.TabIndex = 7
        Me.btnDown.Tag = "8"
        Me.btnDown.Text = "Down"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnDownRight
        '
        Me.btnDownRight.Location = New System.Drawing.Point(224, 104)
        Me.btnDownRight.Name = "btnDownRight"
        Me.btnDownRight.Size = New System.Drawing.Size(100, 40)
        Me.btnDownRight.TabIndex = 8
        Me.btnDownRight.Tag = "9"
        Me.btnDownRight.Text = "Down-right"
        Me.btnDownRight.UseVisualStyleBackColor = True
        '
        'btnSplit
        '
        Me.btnSplit.Location = New System.Drawing.Point(330, 12)
        Me.btnSplit.Name = "btnSplit"
        Me.btnSplit.Size = New System.Drawing.Size(100, 132)
        Me.btnSplit.TabIndex = 9
        Me.btnSplit.Tag = "11"
        Me.btnSplit.Text = "Split"
        Me.btnSplit.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 156)
        Me.Controls.Add(Me.btnUpLeft)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnUpRight)
        Me.Controls.Add(Me.btnLeft)
        Me.Controls.Add(Me.btnBurst)
        Me.Controls.Add(Me.btnRight)
        Me.Controls.Add(Me.btnDownLeft)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnDownRight)
        Me.Controls.Add(Me.btnSplit)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Close app"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUpLeft As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnUpRight As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnBurst As System.Windows.Forms.Button
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnDownLeft As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnDownRight As System.Windows.Forms.Button
    Friend WithEvents btnSplit As System.Windows.Forms.Button
End Class
