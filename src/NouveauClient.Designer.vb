<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NouveauClient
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NouveauClient))
        Me.Nom = New System.Windows.Forms.Label()
        Me.Prenoms = New System.Windows.Forms.Label()
        Me.Contact = New System.Windows.Forms.Label()
        Me.Adresse = New System.Windows.Forms.Label()
        Me.NomText = New System.Windows.Forms.TextBox()
        Me.PrenomsText = New System.Windows.Forms.TextBox()
        Me.ContactText = New System.Windows.Forms.TextBox()
        Me.AdresseText = New System.Windows.Forms.TextBox()
        Me.Valider = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Nom
        '
        Me.Nom.AutoSize = True
        Me.Nom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nom.Location = New System.Drawing.Point(33, 114)
        Me.Nom.Name = "Nom"
        Me.Nom.Size = New System.Drawing.Size(60, 20)
        Me.Nom.TabIndex = 0
        Me.Nom.Text = "Nom : "
        '
        'Prenoms
        '
        Me.Prenoms.AutoSize = True
        Me.Prenoms.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prenoms.Location = New System.Drawing.Point(33, 172)
        Me.Prenoms.Name = "Prenoms"
        Me.Prenoms.Size = New System.Drawing.Size(94, 20)
        Me.Prenoms.TabIndex = 1
        Me.Prenoms.Text = "Prénoms : "
        '
        'Contact
        '
        Me.Contact.AutoSize = True
        Me.Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact.Location = New System.Drawing.Point(33, 238)
        Me.Contact.Name = "Contact"
        Me.Contact.Size = New System.Drawing.Size(87, 20)
        Me.Contact.TabIndex = 2
        Me.Contact.Text = "Contact : "
        '
        'Adresse
        '
        Me.Adresse.AutoSize = True
        Me.Adresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adresse.Location = New System.Drawing.Point(33, 300)
        Me.Adresse.Name = "Adresse"
        Me.Adresse.Size = New System.Drawing.Size(90, 20)
        Me.Adresse.TabIndex = 3
        Me.Adresse.Text = "Adresse : "
        '
        'NomText
        '
        Me.NomText.Location = New System.Drawing.Point(176, 113)
        Me.NomText.Name = "NomText"
        Me.NomText.Size = New System.Drawing.Size(216, 20)
        Me.NomText.TabIndex = 4
        '
        'PrenomsText
        '
        Me.PrenomsText.Location = New System.Drawing.Point(176, 172)
        Me.PrenomsText.Name = "PrenomsText"
        Me.PrenomsText.Size = New System.Drawing.Size(216, 20)
        Me.PrenomsText.TabIndex = 5
        '
        'ContactText
        '
        Me.ContactText.Location = New System.Drawing.Point(176, 238)
        Me.ContactText.Name = "ContactText"
        Me.ContactText.Size = New System.Drawing.Size(216, 20)
        Me.ContactText.TabIndex = 6
        '
        'AdresseText
        '
        Me.AdresseText.Location = New System.Drawing.Point(176, 300)
        Me.AdresseText.Name = "AdresseText"
        Me.AdresseText.Size = New System.Drawing.Size(216, 20)
        Me.AdresseText.TabIndex = 7
        '
        'Valider
        '
        Me.Valider.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Valider.Location = New System.Drawing.Point(176, 363)
        Me.Valider.Name = "Valider"
        Me.Valider.Size = New System.Drawing.Size(114, 33)
        Me.Valider.TabIndex = 8
        Me.Valider.Text = "Valider"
        Me.Valider.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(90, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 24)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Enregistrer votre Client"
        '
        'NouveauClient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(418, 457)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Valider)
        Me.Controls.Add(Me.AdresseText)
        Me.Controls.Add(Me.ContactText)
        Me.Controls.Add(Me.PrenomsText)
        Me.Controls.Add(Me.NomText)
        Me.Controls.Add(Me.Adresse)
        Me.Controls.Add(Me.Contact)
        Me.Controls.Add(Me.Prenoms)
        Me.Controls.Add(Me.Nom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(434, 495)
        Me.MinimumSize = New System.Drawing.Size(434, 495)
        Me.Name = "NouveauClient"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NouveauClient"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Nom As System.Windows.Forms.Label
    Friend WithEvents Prenoms As System.Windows.Forms.Label
    Friend WithEvents Contact As System.Windows.Forms.Label
    Friend WithEvents Adresse As System.Windows.Forms.Label
    Friend WithEvents NomText As System.Windows.Forms.TextBox
    Friend WithEvents PrenomsText As System.Windows.Forms.TextBox
    Friend WithEvents ContactText As System.Windows.Forms.TextBox
    Friend WithEvents AdresseText As System.Windows.Forms.TextBox
    Friend WithEvents Valider As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
