<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesBudget
    Inherits System.Windows.Forms.Form

    'Form Remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Budget As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Exercice As System.Windows.Forms.TextBox
    Friend WithEvents Contenu As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TypTra As System.Windows.Forms.TextBox
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Budget = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Exercice = New System.Windows.Forms.TextBox
        Me.Contenu = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TypTra = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Code Budget"
        '
        'Budget
        '
        Me.Budget.BackColor = System.Drawing.Color.White
        Me.Budget.Enabled = False
        Me.Budget.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Budget.ForeColor = System.Drawing.Color.Transparent
        Me.Budget.Location = New System.Drawing.Point(120, 8)
        Me.Budget.MaxLength = 2
        Me.Budget.Name = "Budget"
        Me.Budget.Size = New System.Drawing.Size(48, 23)
        Me.Budget.TabIndex = 1
        Me.Budget.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(224, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Exercice"
        '
        'Exercice
        '
        Me.Exercice.BackColor = System.Drawing.Color.White
        Me.Exercice.Enabled = False
        Me.Exercice.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Exercice.ForeColor = System.Drawing.Color.Transparent
        Me.Exercice.Location = New System.Drawing.Point(328, 8)
        Me.Exercice.MaxLength = 4
        Me.Exercice.Name = "Exercice"
        Me.Exercice.Size = New System.Drawing.Size(56, 23)
        Me.Exercice.TabIndex = 3
        Me.Exercice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Contenu
        '
        Me.Contenu.BackColor = System.Drawing.Color.White
        Me.Contenu.Location = New System.Drawing.Point(24, 80)
        Me.Contenu.Multiline = True
        Me.Contenu.Name = "Contenu"
        Me.Contenu.ReadOnly = True
        Me.Contenu.Size = New System.Drawing.Size(360, 64)
        Me.Contenu.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Type de transfert"
        '
        'TypTra
        '
        Me.TypTra.BackColor = System.Drawing.Color.White
        Me.TypTra.Enabled = False
        Me.TypTra.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypTra.ForeColor = System.Drawing.Color.Transparent
        Me.TypTra.Location = New System.Drawing.Point(144, 48)
        Me.TypTra.MaxLength = 2
        Me.TypTra.Name = "TypTra"
        Me.TypTra.Size = New System.Drawing.Size(240, 23)
        Me.TypTra.TabIndex = 6
        Me.TypTra.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PesBudget
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(408, 160)
        Me.Controls.Add(Me.TypTra)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Contenu)
        Me.Controls.Add(Me.Exercice)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Budget)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PesBudget"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hélios - Protocole d'échange standard - Budget"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
