<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculD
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculD))
        Me.btOK = New System.Windows.Forms.Button()
        Me.btAnnuler = New System.Windows.Forms.Button()
        Me.numRegime = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numVitesse = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numPontGearA = New System.Windows.Forms.NumericUpDown()
        Me.numPontGearB = New System.Windows.Forms.NumericUpDown()
        Me.numGearB = New System.Windows.Forms.NumericUpDown()
        Me.numGearA = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDevelopment = New System.Windows.Forms.Label()
        Me.btAide = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btCalcPont = New System.Windows.Forms.Button()
        Me.btCalcGear = New System.Windows.Forms.Button()
        CType(Me.numRegime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVitesse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPontGearA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPontGearB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGearB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGearA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btOK
        '
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOK.Location = New System.Drawing.Point(162, 208)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(75, 23)
        Me.btOK.TabIndex = 0
        Me.btOK.Text = "OK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'btAnnuler
        '
        Me.btAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btAnnuler.Location = New System.Drawing.Point(243, 208)
        Me.btAnnuler.Name = "btAnnuler"
        Me.btAnnuler.Size = New System.Drawing.Size(75, 23)
        Me.btAnnuler.TabIndex = 1
        Me.btAnnuler.Text = "Annuler"
        Me.btAnnuler.UseVisualStyleBackColor = True
        '
        'numRegime
        '
        Me.numRegime.Location = New System.Drawing.Point(148, 19)
        Me.numRegime.Name = "numRegime"
        Me.numRegime.Size = New System.Drawing.Size(106, 20)
        Me.numRegime.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.numRegime, "Entrer le régime moteur Maxi (au rupteur)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Régime moteur (R) :"
        '
        'numVitesse
        '
        Me.numVitesse.Location = New System.Drawing.Point(148, 45)
        Me.numVitesse.Name = "numVitesse"
        Me.numVitesse.Size = New System.Drawing.Size(106, 20)
        Me.numVitesse.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.numVitesse, "Entrer la vitesse Maxi (au rupteur)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Vitesse maxi (Vmax) :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 170)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Developpement (D) :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(145, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Gear A"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Gear B"
        '
        'numPontGearA
        '
        Me.numPontGearA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPontGearA.Location = New System.Drawing.Point(148, 82)
        Me.numPontGearA.Name = "numPontGearA"
        Me.numPontGearA.Size = New System.Drawing.Size(50, 22)
        Me.numPontGearA.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.numPontGearA, "Entrer la valeur du pignon mené (A) utilisé pour le calcul")
        '
        'numPontGearB
        '
        Me.numPontGearB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPontGearB.Location = New System.Drawing.Point(204, 82)
        Me.numPontGearB.Name = "numPontGearB"
        Me.numPontGearB.Size = New System.Drawing.Size(50, 22)
        Me.numPontGearB.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.numPontGearB, "Entrer la valeur du pignon menant (B) utilisé pour le calcul")
        '
        'numGearB
        '
        Me.numGearB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numGearB.Location = New System.Drawing.Point(204, 124)
        Me.numGearB.Name = "numGearB"
        Me.numGearB.Size = New System.Drawing.Size(50, 22)
        Me.numGearB.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.numGearB, "Entrer la valeur du pignon menant (B) utilisé pour le calcul")
        '
        'numGearA
        '
        Me.numGearA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numGearA.Location = New System.Drawing.Point(148, 124)
        Me.numGearA.Name = "numGearA"
        Me.numGearA.Size = New System.Drawing.Size(50, 22)
        Me.numGearA.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.numGearA, "Entrer la valeur du pignon mené (A) utilisé pour le calcul")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(208, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Gear B"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(145, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Gear A"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "Rapport de pont (p) :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Rapport de boite (g) :"
        '
        'lblDevelopment
        '
        Me.lblDevelopment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDevelopment.Location = New System.Drawing.Point(148, 167)
        Me.lblDevelopment.Name = "lblDevelopment"
        Me.lblDevelopment.Size = New System.Drawing.Size(106, 18)
        Me.lblDevelopment.TabIndex = 61
        Me.lblDevelopment.Text = "lblDevelopment"
        Me.lblDevelopment.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btAide
        '
        Me.btAide.Image = CType(resources.GetObject("btAide.Image"), System.Drawing.Image)
        Me.btAide.Location = New System.Drawing.Point(268, 42)
        Me.btAide.Name = "btAide"
        Me.btAide.Size = New System.Drawing.Size(23, 23)
        Me.btAide.TabIndex = 62
        Me.btAide.UseVisualStyleBackColor = True
        '
        'btCalcPont
        '
        Me.btCalcPont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCalcPont.Image = My.Resources.Resources.calculator
        Me.btCalcPont.Location = New System.Drawing.Point(268, 82)
        Me.btCalcPont.Name = "btCalcPont"
        Me.btCalcPont.Size = New System.Drawing.Size(50, 25)
        Me.btCalcPont.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.btCalcPont, "Calcul d'engrenages approché")
        Me.btCalcPont.UseVisualStyleBackColor = True
        '
        'btCalcGear
        '
        Me.btCalcGear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCalcGear.Image = My.Resources.Resources.calculator
        Me.btCalcGear.Location = New System.Drawing.Point(268, 124)
        Me.btCalcGear.Name = "btCalcGear"
        Me.btCalcGear.Size = New System.Drawing.Size(50, 25)
        Me.btCalcGear.TabIndex = 67
        Me.ToolTip1.SetToolTip(Me.btCalcGear, "Calcul d'engrenages approché")
        Me.btCalcGear.UseVisualStyleBackColor = True
        '
        'frmCalculD
        '
        Me.AcceptButton = Me.btOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btAnnuler
        Me.ClientSize = New System.Drawing.Size(330, 243)
        Me.Controls.Add(Me.btCalcGear)
        Me.Controls.Add(Me.btCalcPont)
        Me.Controls.Add(Me.btAide)
        Me.Controls.Add(Me.lblDevelopment)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.numGearB)
        Me.Controls.Add(Me.numGearA)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.numPontGearB)
        Me.Controls.Add(Me.numPontGearA)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numVitesse)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numRegime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btAnnuler)
        Me.Controls.Add(Me.btOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalculD"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calcul du développement"
        CType(Me.numRegime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVitesse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPontGearA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPontGearB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGearB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGearA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents btAnnuler As System.Windows.Forms.Button
    Friend WithEvents numRegime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numVitesse As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numPontGearA As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPontGearB As System.Windows.Forms.NumericUpDown
    Friend WithEvents numGearB As System.Windows.Forms.NumericUpDown
    Friend WithEvents numGearA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblDevelopment As System.Windows.Forms.Label
    Friend WithEvents btAide As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btCalcPont As System.Windows.Forms.Button
    Friend WithEvents btCalcGear As System.Windows.Forms.Button
End Class
