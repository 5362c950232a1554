<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form1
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
        Me.btnCimaEsquerda = New System.Windows.Forms.Button()
        Me.btnCima = New System.Windows.Forms.Button()
        Me.btnCimaDireita = New System.Windows.Forms.Button()
        Me.btnEsquerda = New System.Windows.Forms.Button()
        Me.btnExplodir = New System.Windows.Forms.Button()
        Me.btnDireita = New System.Windows.Forms.Button()
        Me.btnBaixoEsquerda = New System.Windows.Forms.Button()
        Me.btnBaixo = New System.Windows.Forms.Button()
        Me.btnBaixoDireita = New System.Windows.Forms.Button()
        Me.btnDividir = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnCimaEsquerda
        '
        Me.btnCimaEsquerda.Location = New System.Drawing.Point(12, 12)
        Me.btnCimaEsquerda.Name = "btnCimaEsquerda"
        Me.btnCimaEsquerda.Size = New System.Drawing.Size(100, 40)
        Me.btnCimaEsquerda.TabIndex = 0
        Me.btnCimaEsquerda.Tag = "2"
        Me.btnCimaEsquerda.Text = "Cima e esquerda"
        Me.btnCimaEsquerda.UseVisualStyleBackColor = True
        '
        'btnCima
        '
        Me.btnCima.Location = New System.Drawing.Point(118, 12)
        Me.btnCima.Name = "btnCima"
        Me.btnCima.Size = New System.Drawing.Size(100, 40)
        Me.btnCima.TabIndex = 1
        Me.btnCima.Tag = "3"
        Me.btnCima.Text = "Cima"
        Me.btnCima.UseVisualStyleBackColor = True
        '
        'btnCimaDireita
        '
        Me.btnCimaDireita.Location = New System.Drawing.Point(224, 12)
        Me.btnCimaDireita.Name = "btnCimaDireita"
        Me.btnCimaDireita.Size = New System.Drawing.Size(100, 40)
        Me.btnCimaDireita.TabIndex = 2
        Me.btnCimaDireita.Tag = "4"
        Me.btnCimaDireita.Text = "Cima e direita"
        Me.btnCimaDireita.UseVisualStyleBackColor = True
        '
        'btnEsquerda
        '
        Me.btnEsquerda.Location = New System.Drawing.Point(12, 58)
        Me.btnEsquerda.Name = "btnEsquerda"
        Me.btnEsquerda.Size = New System.Drawing.Size(100, 40)
        Me.btnEsquerda.TabIndex = 3
        Me.btnEsquerda.Tag = "5"
        Me.btnEsquerda.Text = "Esquerda"
        Me.btnEsquerda.UseVisualStyleBackColor = True
        '
        'btnExplodir
        '
        Me.btnExplodir.Location = New System.Drawing.Point(118, 58)
        Me.btnExplodir.Name = "btnExplodir"
        Me.btnExplodir.Size = New System.Drawing.Size(100, 40)
        Me.btnExplodir.TabIndex = 4
        Me.btnExplodir.Tag = "1"
        Me.btnExplodir.Text = "Explodir"
        Me.btnExplodir.UseVisualStyleBackColor = True
        '
        'btnDireita
        '
        Me.btnDireita.Location = New System.Drawing.Point(224, 58)
        Me.btnDireita.Name = "btnDireita"
        Me.btnDireita.Size = New System.Drawing.Size(100, 40)
        Me.btnDireita.TabIndex = 5
        Me.btnDireita.Tag = "6"
        Me.btnDireita.Text = "Direita"
        Me.btnDireita.UseVisualStyleBackColor = True
        '
        'btnBaixoEsquerda
        '
        Me.btnBaixoEsquerda.Location = New System.Drawing.Point(12, 104)
        Me.btnBaixoEsquerda.Name = "btnBaixoEsquerda"
        Me.btnBaixoEsquerda.Size = New System.Drawing.Size(100, 40)
        Me.btnBaixoEsquerda.TabIndex = 6
        Me.btnBaixoEsquerda.Tag = "7"
        Me.btnBaixoEsquerda.Text = "Baixo e esquerda"
        Me.btnBaixoEsquerda.UseVisualStyleBackColor = True
        '
        'btnBaixo
        '
        Me.btnBaixo.Location = New System.Drawing.Point(118, 104)
        Me.btnBaixo.Name = "btnBaixo"
        Me.btnBaixo.Size = New System.Drawing.Size(100, 40)
        Me.btnBaixo.TabIndex = 7
        Me.btnBaixo.Tag = "8"
        Me.btnBaixo.Text = "Baixo"
        Me.btnBaixo.UseVisualStyleBackColor = True
        '
        'btnBaixoDireita
        '
        Me.btnBaixoDireita.Location = New System.Drawing.Point(224, 104)
        Me.btnBaixoDireita.Name = "btnBaixoDireita"
        Me.btnBaixoDireita.Size = New System.Drawing.Size(100, 40)
        Me.btnBaixoDireita.TabIndex = 8
        Me.btnBaixoDireita.Tag = "9"
        Me.btnBaixoDireita.Text = "Baixo e direita"
        Me.btnBaixoDireita.UseVisualStyleBackColor = True
        '
        'btnDividir
        '
        Me.btnDividir.Location = New System.Drawing.Point(330, 12)
        Me.btnDividir.Name = "btnDividir"
        Me.btnDividir.Size = New System.Drawing.Size(100, 132)
        Me.btnDividir.TabIndex = 9
        Me.btnDividir.Tag = "11"
        Me.btnDividir.Text = "Dividir"
        Me.btnDividir.UseVisualStyleBackColor = True
        '
        'form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 156)
        Me.Controls.Add(Me.btnCimaEsquerda)
        Me.Controls.Add(Me.btnCima)
        Me.Controls.Add(Me.btnCimaDireita)
        Me.Controls.Add(Me.btnEsquerda)
        Me.Controls.Add(Me.btnExplodir)
        Me.Controls.Add(Me.btnDireita)
        Me.Controls.Add(Me.btnBaixoEsquerda)
        Me.Controls.Add(Me.btnBaixo)
        Me.Controls.Add(Me.btnBaixoDireita)
        Me.Controls.Add(Me.btnDividir)
        Me.Name = "form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fechar formulário"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCimaEsquerda As System.Windows.Forms.Button
    Friend WithEvents btnCima As System.Windows.Forms.Button
    Friend WithEvents btnCimaDireita As System.Windows.Forms.Button
    Friend WithEvents btnEsquerda As System.Windows.Forms.Button
    Friend WithEvents btnExplodir As System.Windows.Forms.Button
    Friend WithEvents btnDireita As System.Windows.Forms.Button
    Friend WithEvents btnBaixoEsquerda As System.Windows.Forms.Button
    Friend WithEvents btnBaixo As System.Windows.Forms.Button
    Friend WithEvents btnBaixoDireita As System.Windows.Forms.Button
    Friend WithEvents btnDividir As System.Windows.Forms.Button
End Class
