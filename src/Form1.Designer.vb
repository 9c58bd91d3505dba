<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiOuvrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiImporter = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbPont = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numV1Max = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numVMax = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numRegime = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbFonction = New System.Windows.Forms.ComboBox()
        Me.btCalculer = New System.Windows.Forms.Button()
        Me.dgvResult = New System.Windows.Forms.DataGridView()
        Me.ChartZP1 = New AC_V_Calcs.ChartZP()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.numV1Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRegime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOuvrir, Me.tsmiEditer, Me.tsmiImporter})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(884, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'tsmiOuvrir
        '
        Me.tsmiOuvrir.Name = "tsmiOuvrir"
        Me.tsmiOuvrir.Text = "&Ouvrir une voiture"
        '
        'tsmiEditer
        '
        Me.tsmiEditer.Name = "tsmiEditer"
        Me.tsmiEditer.Text = "&Editer la voiture"
        '
        'tsmiImporter
        '
        Me.tsmiImporter.Name = "tsmiImporter"
        Me.tsmiImporter.Text = "&Importer du presse-papiers"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Rapport de pont :"
        '
        'cbPont
        '
        Me.cbPont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPont.Location = New System.Drawing.Point(165, 37)
        Me.cbPont.Name = "cbPont"
        Me.cbPont.Size = New System.Drawing.Size(150, 21)
        Me.cbPont.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "V1 max (km/h) :"
        '
        'numV1Max
        '
        Me.numV1Max.Location = New System.Drawing.Point(165, 65)
        Me.numV1Max.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numV1Max.Name = "numV1Max"
        Me.numV1Max.Size = New System.Drawing.Size(80, 20)
        Me.numV1Max.TabIndex = 4
        Me.numV1Max.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "V max (km/h) :"
        '
        'numVMax
        '
        Me.numVMax.Location = New System.Drawing.Point(165, 92)
        Me.numVMax.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numVMax.Name = "numVMax"
        Me.numVMax.Size = New System.Drawing.Size(80, 20)
        Me.numVMax.TabIndex = 6
        Me.numVMax.Value = New Decimal(New Integer() {250, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Régime moteur (tr/min) :"
        '
        'numRegime
        '
        Me.numRegime.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numRegime.Location = New System.Drawing.Point(165, 119)
        Me.numRegime.Name = "numRegime"
        Me.numRegime.Size = New System.Drawing.Size(80, 20)
        Me.numRegime.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Loi de répartition :"
        '
        'cbFonction
        '
        Me.cbFonction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFonction.Items.AddRange(New Object() {"Linéaire", "Logarithmique", "Exponentielle"})
        Me.cbFonction.Location = New System.Drawing.Point(165, 145)
        Me.cbFonction.Name = "cbFonction"
        Me.cbFonction.Size = New System.Drawing.Size(150, 21)
        Me.cbFonction.TabIndex = 10
        '
        'btCalculer
        '
        Me.btCalculer.Location = New System.Drawing.Point(165, 175)
        Me.btCalculer.Name = "btCalculer"
        Me.btCalculer.Size = New System.Drawing.Size(80, 25)
        Me.btCalculer.TabIndex = 11
        Me.btCalculer.Text = "Calculer"
        Me.btCalculer.UseVisualStyleBackColor = True
        '
        'dgvResult
        '
        Me.dgvResult.AllowUserToAddRows = False
        Me.dgvResult.AllowUserToDeleteRows = False
        Me.dgvResult.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.dgvResult.Location = New System.Drawing.Point(12, 210)
        Me.dgvResult.Name = "dgvResult"
        Me.dgvResult.RowHeadersVisible = False
        Me.dgvResult.Size = New System.Drawing.Size(400, 200)
        Me.dgvResult.TabIndex = 12
        '
        'ChartZP1
        '
        Me.ChartZP1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ChartZP1.Location = New System.Drawing.Point(430, 37)
        Me.ChartZP1.Name = "ChartZP1"
        Me.ChartZP1.Size = New System.Drawing.Size(442, 373)
        Me.ChartZP1.TabIndex = 13
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 422)
        Me.Controls.Add(Me.ChartZP1)
        Me.Controls.Add(Me.dgvResult)
        Me.Controls.Add(Me.btCalculer)
        Me.Controls.Add(Me.cbFonction)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numRegime)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numVMax)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numV1Max)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbPont)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "AC V Calcs"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.numV1Max, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRegime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiOuvrir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiImporter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbPont As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numV1Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numVMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numRegime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbFonction As System.Windows.Forms.ComboBox
    Friend WithEvents btCalculer As System.Windows.Forms.Button
    Friend WithEvents dgvResult As System.Windows.Forms.DataGridView
    Friend WithEvents ChartZP1 As AC_V_Calcs.ChartZP

End Class
