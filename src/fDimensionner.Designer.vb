<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDimensionner
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericLargeur = New System.Windows.Forms.NumericUpDown()
        Me.NumericHauteur = New System.Windows.Forms.NumericUpDown()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.NumericLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Largeur (px) :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Hauteur (px) :"
        '
        'NumericLargeur
        '
        Me.NumericLargeur.Location = New System.Drawing.Point(100, 12)
        Me.NumericLargeur.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.NumericLargeur.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericLargeur.Name = "NumericLargeur"
        Me.NumericLargeur.Size = New System.Drawing.Size(80, 21)
        Me.NumericLargeur.TabIndex = 0
        Me.NumericLargeur.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericHauteur
        '
        Me.NumericHauteur.Location = New System.Drawing.Point(100, 40)
        Me.NumericHauteur.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.NumericHauteur.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericHauteur.Name = "NumericHauteur"
        Me.NumericHauteur.Size = New System.Drawing.Size(80, 21)
        Me.NumericHauteur.TabIndex = 1
        Me.NumericHauteur.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(24, 76)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "OK"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(105, 76)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Annuler"
        '
        'fDimensionner
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(196, 111)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericLargeur)
        Me.Controls.Add(Me.NumericHauteur)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fDimensionner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Redimensionner"
        CType(Me.NumericLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericLargeur As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericHauteur As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
