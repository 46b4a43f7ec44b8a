<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Modifier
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Modifier))
        Me.Valider = New System.Windows.Forms.Button()
        Me.PUniteText = New System.Windows.Forms.TextBox()
        Me.QteText = New System.Windows.Forms.TextBox()
        Me.PixUnitaire = New System.Windows.Forms.Label()
        Me.Quantite = New System.Windows.Forms.Label()
        Me.Produit = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Prixdachat = New System.Windows.Forms.Label()
        Me.PrixAchatText = New System.Windows.Forms.TextBox()
        Me.ProdText = New System.Windows.Forms.ComboBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ChoixImage = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Valider
        '
        Me.Valider.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Valider.Location = New System.Drawing.Point(329, 459)
        Me.Valider.Name = "Valider"
        Me.Valider.Size = New System.Drawing.Size(102, 41)
        Me.Valider.TabIndex = 21
        Me.Valider.Text = "Valider"
        Me.Valider.UseVisualStyleBackColor = True
        '
        'PUniteText
        '
        Me.PUniteText.Location = New System.Drawing.Point(251, 303)
        Me.PUniteText.Name = "PUniteText"
        Me.PUniteText.ReadOnly = True
        Me.PUniteText.Size = New System.Drawing.Size(180, 20)
        Me.PUniteText.TabIndex = 19
        '
        'QteText
        '
        Me.QteText.Location = New System.Drawing.Point(251, 206)
        Me.QteText.Name = "QteText"
        Me.QteText.ReadOnly = True
        Me.QteText.Size = New System.Drawing.Size(180, 20)
        Me.QteText.TabIndex = 18
        '
        'PixUnitaire
        '
        Me.PixUnitaire.AutoSize = True
        Me.PixUnitaire.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PixUnitaire.Location = New System.Drawing.Point(24, 299)
        Me.PixUnitaire.Name = "PixUnitaire"
        Me.PixUnitaire.Size = New System.Drawing.Size(174, 18)
        Me.PixUnitaire.TabIndex = 15
        Me.PixUnitaire.Text = "Pix de vente unitaire : "
        '
        'Quantite
        '
        Me.Quantite.AutoSize = True
        Me.Quantite.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantite.Location = New System.Drawing.Point(24, 206)
        Me.Quantite.Name = "Quantite"
        Me.Quantite.Size = New System.Drawing.Size(157, 18)
        Me.Quantite.TabIndex = 14
        Me.Quantite.Text = "Quantité à ajouter : "
        '
        'Produit
        '
        Me.Produit.AutoSize = True
        Me.Produit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Produit.Location = New System.Drawing.Point(24, 109)
        Me.Produit.Name = "Produit"
        Me.Produit.Size = New System.Drawing.Size(77, 18)
        Me.Produit.TabIndex = 13
        Me.Produit.Text = "Produit : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(169, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 24)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Modifier"
        '
        'Prixdachat
        '
        Me.Prixdachat.AutoSize = True
        Me.Prixdachat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prixdachat.Location = New System.Drawing.Point(24, 254)
        Me.Prixdachat.Name = "Prixdachat"
        Me.Prixdachat.Size = New System.Drawing.Size(187, 20)
        Me.Prixdachat.TabIndex = 16
        Me.Prixdachat.Text = "Prix d'achat unitaire  : "
        '
        'PrixAchatText
        '
        Me.PrixAchatText.Location = New System.Drawing.Point(251, 254)
        Me.PrixAchatText.Name = "PrixAchatText"
        Me.PrixAchatText.ReadOnly = True
        Me.PrixAchatText.Size = New System.Drawing.Size(180, 20)
        Me.PrixAchatText.TabIndex = 20
        '
        'ProdText
        '
        Me.ProdText.DropDownHeight = 500
        Me.ProdText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProdText.DropDownWidth = 400
        Me.ProdText.FormattingEnabled = True
        Me.ProdText.IntegralHeight = False
        Me.ProdText.Location = New System.Drawing.Point(251, 109)
        Me.ProdText.Name = "ProdText"
        Me.ProdText.Size = New System.Drawing.Size(180, 21)
        Me.ProdText.TabIndex = 22
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(341, 157)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton2.TabIndex = 26
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Retrait"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(245, 157)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton1.TabIndex = 25
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Ajout"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 18)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Ajout ou retrait :"
        Me.Label2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.InitialImage = My.Resources.Resources.Sanstitre
        Me.PictureBox1.Location = New System.Drawing.Point(24, 361)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(220, 160)
        Me.PictureBox1.TabIndex = 29
        Me.PictureBox1.TabStop = False
        '
        'ChoixImage
        '
        Me.ChoixImage.Location = New System.Drawing.Point(24, 331)
        Me.ChoixImage.Name = "ChoixImage"
        Me.ChoixImage.Size = New System.Drawing.Size(130, 23)
        Me.ChoixImage.TabIndex = 28
        Me.ChoixImage.Text = "Changer image"
        Me.ChoixImage.UseVisualStyleBackColor = True
        '
        'Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(466, 527)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ChoixImage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.ProdText)
        Me.Controls.Add(Me.Valider)
        Me.Controls.Add(Me.PrixAchatText)
        Me.Controls.Add(Me.PUniteText)
        Me.Controls.Add(Me.QteText)
        Me.Controls.Add(Me.Prixdachat)
        Me.Controls.Add(Me.PixUnitaire)
        Me.Controls.Add(Me.Quantite)
        Me.Controls.Add(Me.Produit)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(482, 565)
        Me.MinimumSize = New System.Drawing.Size(482, 565)
        Me.Name = "Modifier"
        Me.Text = "Modifier"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Valider As System.Windows.Forms.Button
    Friend WithEvents PUniteText As System.Windows.Forms.TextBox
    Friend WithEvents QteText As System.Windows.Forms.TextBox
    Friend WithEvents PixUnitaire As System.Windows.Forms.Label
    Friend WithEvents Quantite As System.Windows.Forms.Label
    Friend WithEvents Produit As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Prixdachat As System.Windows.Forms.Label
    Friend WithEvents PrixAchatText As System.Windows.Forms.TextBox
    Friend WithEvents ProdText As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ChoixImage As System.Windows.Forms.Button
End Class
