<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ajouter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ajouter))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Produit = New System.Windows.Forms.Label()
        Me.Quantite = New System.Windows.Forms.Label()
        Me.PixUnitaire = New System.Windows.Forms.Label()
        Me.Prixdachat = New System.Windows.Forms.Label()
        Me.ProdText = New System.Windows.Forms.TextBox()
        Me.QteText = New System.Windows.Forms.TextBox()
        Me.PUniteText = New System.Windows.Forms.TextBox()
        Me.PrixAchatText = New System.Windows.Forms.TextBox()
        Me.Valider = New System.Windows.Forms.Button()
        Me.ChoixImage = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CodeText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(167, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ajouter"
        '
        'Produit
        '
        Me.Produit.AutoSize = True
        Me.Produit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Produit.Location = New System.Drawing.Point(20, 65)
        Me.Produit.Name = "Produit"
        Me.Produit.Size = New System.Drawing.Size(94, 24)
        Me.Produit.TabIndex = 1
        Me.Produit.Text = "Produit : "
        '
        'Quantite
        '
        Me.Quantite.AutoSize = True
        Me.Quantite.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quantite.Location = New System.Drawing.Point(20, 160)
        Me.Quantite.Name = "Quantite"
        Me.Quantite.Size = New System.Drawing.Size(106, 24)
        Me.Quantite.TabIndex = 2
        Me.Quantite.Text = "Quantité : "
        '
        'PixUnitaire
        '
        Me.PixUnitaire.AutoSize = True
        Me.PixUnitaire.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PixUnitaire.Location = New System.Drawing.Point(20, 255)
        Me.PixUnitaire.Name = "PixUnitaire"
        Me.PixUnitaire.Size = New System.Drawing.Size(174, 18)
        Me.PixUnitaire.TabIndex = 3
        Me.PixUnitaire.Text = "Pix de vente unitaire : "
        '
        'Prixdachat
        '
        Me.Prixdachat.AutoSize = True
        Me.Prixdachat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prixdachat.Location = New System.Drawing.Point(20, 210)
        Me.Prixdachat.Name = "Prixdachat"
        Me.Prixdachat.Size = New System.Drawing.Size(187, 20)
        Me.Prixdachat.TabIndex = 5
        Me.Prixdachat.Text = "Prix d'achat unitaire  : "
        '
        'ProdText
        '
        Me.ProdText.Location = New System.Drawing.Point(247, 65)
        Me.ProdText.Name = "ProdText"
        Me.ProdText.Size = New System.Drawing.Size(180, 20)
        Me.ProdText.TabIndex = 6
        '
        'QteText
        '
        Me.QteText.Location = New System.Drawing.Point(247, 160)
        Me.QteText.Name = "QteText"
        Me.QteText.Size = New System.Drawing.Size(180, 20)
        Me.QteText.TabIndex = 7
        '
        'PUniteText
        '
        Me.PUniteText.Location = New System.Drawing.Point(247, 259)
        Me.PUniteText.Name = "PUniteText"
        Me.PUniteText.Size = New System.Drawing.Size(180, 20)
        Me.PUniteText.TabIndex = 8
        '
        'PrixAchatText
        '
        Me.PrixAchatText.Location = New System.Drawing.Point(247, 210)
        Me.PrixAchatText.Name = "PrixAchatText"
        Me.PrixAchatText.Size = New System.Drawing.Size(180, 20)
        Me.PrixAchatText.TabIndex = 10
        '
        'Valider
        '
        Me.Valider.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Valider.Location = New System.Drawing.Point(325, 333)
        Me.Valider.Name = "Valider"
        Me.Valider.Size = New System.Drawing.Size(102, 41)
        Me.Valider.TabIndex = 11
        Me.Valider.Text = "Valider"
        Me.Valider.UseVisualStyleBackColor = True
        '
        'ChoixImage
        '
        Me.ChoixImage.Location = New System.Drawing.Point(24, 308)
        Me.ChoixImage.Name = "ChoixImage"
        Me.ChoixImage.Size = New System.Drawing.Size(130, 23)
        Me.ChoixImage.TabIndex = 12
        Me.ChoixImage.Text = "Choisir image"
        Me.ChoixImage.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.InitialImage = Global.Mon_Gestionnaire.My.Resources.Resources.Sanstitre
        Me.PictureBox1.Location = New System.Drawing.Point(24, 338)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(220, 160)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'CodeText
        '
        Me.CodeText.Location = New System.Drawing.Point(247, 115)
        Me.CodeText.Name = "CodeText"
        Me.CodeText.Size = New System.Drawing.Size(180, 20)
        Me.CodeText.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 24)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Code : "
        '
        'Ajouter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(439, 499)
        Me.Controls.Add(Me.CodeText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ChoixImage)
        Me.Controls.Add(Me.Valider)
        Me.Controls.Add(Me.PrixAchatText)
        Me.Controls.Add(Me.PUniteText)
        Me.Controls.Add(Me.QteText)
        Me.Controls.Add(Me.ProdText)
        Me.Controls.Add(Me.Prixdachat)
        Me.Controls.Add(Me.PixUnitaire)
        Me.Controls.Add(Me.Quantite)
        Me.Controls.Add(Me.Produit)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(455, 537)
        Me.MinimumSize = New System.Drawing.Size(455, 537)
        Me.Name = "Ajouter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajouter"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Produit As System.Windows.Forms.Label
    Friend WithEvents Quantite As System.Windows.Forms.Label
    Friend WithEvents PixUnitaire As System.Windows.Forms.Label
    Friend WithEvents Prixdachat As System.Windows.Forms.Label
    Friend WithEvents ProdText As System.Windows.Forms.TextBox
    Friend WithEvents QteText As System.Windows.Forms.TextBox
    Friend WithEvents PUniteText As System.Windows.Forms.TextBox

    Friend WithEvents PrixAchatText As System.Windows.Forms.TextBox
    Friend WithEvents Valider As System.Windows.Forms.Button
    Friend WithEvents ChoixImage As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CodeText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
