<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculG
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
        Me.btAnnuler = New System.Windows.Forms.Button()
        Me.btOK = New System.Windows.Forms.Button()
        Me.tbValue = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btCalcul = New System.Windows.Forms.Button()
        Me.lbGears = New System.Windows.Forms.ListBox()
        Me.lblResultat = New System.Windows.Forms.Label()
        Me.NumTolerance = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.NumTolerance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btAnnuler
        '
        Me.btAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btAnnuler.Location = New System.Drawing.Point(186, 282)
        Me.btAnnuler.Name = "btAnnuler"
        Me.btAnnuler.Size = New System.Drawing.Size(75, 23)
        Me.btAnnuler.TabIndex = 6
        Me.btAnnuler.Text = "Annuler"
        Me.btAnnuler.UseVisualStyleBackColor = True
        '
        'btOK
        '
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOK.Location = New System.Drawing.Point(105, 282)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(75, 23)
        Me.btOK.TabIndex = 5
        Me.btOK.Text = "OK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'tbValue
        '
        Me.tbValue.Location = New System.Drawing.Point(105, 12)
        Me.tbValue.Name = "tbValue"
        Me.tbValue.Size = New System.Drawing.Size(75, 20)
        Me.tbValue.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Valeur décimale :"
        '
        'btCalcul
        '
        Me.btCalcul.Location = New System.Drawing.Point(186, 41)
        Me.btCalcul.Name = "btCalcul"
        Me.btCalcul.Size = New System.Drawing.Size(75, 23)
        Me.btCalcul.TabIndex = 3
        Me.btCalcul.Text = "Calculer"
        Me.btCalcul.UseVisualStyleBackColor = True
        '
        'lbGears
        '
        Me.lbGears.FormattingEnabled = True
        Me.lbGears.Location = New System.Drawing.Point(105, 70)
        Me.lbGears.Name = "lbGears"
        Me.lbGears.Size = New System.Drawing.Size(156, 186)
        Me.lbGears.TabIndex = 4
        '
        'lblResultat
        '
        Me.lblResultat.AutoSize = True
        Me.lblResultat.Location = New System.Drawing.Point(12, 265)
        Me.lblResultat.Name = "lblResultat"
        Me.lblResultat.Size = New System.Drawing.Size(57, 13)
        Me.lblResultat.TabIndex = 8
        Me.lblResultat.Text = "Selection :"
        '
        'NumTolerance
        '
        Me.NumTolerance.Location = New System.Drawing.Point(105, 41)
        Me.NumTolerance.Name = "NumTolerance"
        Me.NumTolerance.Size = New System.Drawing.Size(75, 20)
        Me.NumTolerance.TabIndex = 2
        Me.NumTolerance.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Tolerance en % :"
        '
        'frmCalculG
        '
        Me.AcceptButton = Me.btOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btAnnuler
        Me.ClientSize = New System.Drawing.Size(274, 317)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumTolerance)
        Me.Controls.Add(Me.lblResultat)
        Me.Controls.Add(Me.lbGears)
        Me.Controls.Add(Me.btCalcul)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbValue)
        Me.Controls.Add(Me.btAnnuler)
        Me.Controls.Add(Me.btOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalculG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calcul d'engrenages"
        CType(Me.NumTolerance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btAnnuler As System.Windows.Forms.Button
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents tbValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btCalcul As System.Windows.Forms.Button
    Friend WithEvents lbGears As System.Windows.Forms.ListBox
    Friend WithEvents lblResultat As System.Windows.Forms.Label
    Friend WithEvents NumTolerance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
