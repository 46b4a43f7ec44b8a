<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Demarrage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Demarrage))
        Me.Titre = New System.Windows.Forms.Label()
        Me.Nom = New System.Windows.Forms.Label()
        Me.Type = New System.Windows.Forms.Label()
        Me.Activite = New System.Windows.Forms.Label()
        Me.Contact = New System.Windows.Forms.Label()
        Me.Adresse = New System.Windows.Forms.Label()
        Me.Mail = New System.Windows.Forms.Label()
        Me.Siteweb = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Enregistrer = New System.Windows.Forms.Button()
        Me.CodeAct = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Titre
        '
        Me.Titre.AutoSize = True
        Me.Titre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titre.ForeColor = System.Drawing.Color.Red
        Me.Titre.Location = New System.Drawing.Point(182, 57)
        Me.Titre.Name = "Titre"
        Me.Titre.Size = New System.Drawing.Size(206, 20)
        Me.Titre.TabIndex = 0
        Me.Titre.Text = "Enregistrer votre société"
        '
        'Nom
        '
        Me.Nom.AutoSize = True
        Me.Nom.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nom.Location = New System.Drawing.Point(75, 123)
        Me.Nom.Name = "Nom"
        Me.Nom.Size = New System.Drawing.Size(160, 18)
        Me.Nom.TabIndex = 1
        Me.Nom.Text = "Nom de la société : "
        '
        'Type
        '
        Me.Type.AutoSize = True
        Me.Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Type.Location = New System.Drawing.Point(75, 164)
        Me.Type.Name = "Type"
        Me.Type.Size = New System.Drawing.Size(160, 18)
        Me.Type.TabIndex = 2
        Me.Type.Text = "Type de la société : "
        '
        'Activite
        '
        Me.Activite.AutoSize = True
        Me.Activite.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Activite.Location = New System.Drawing.Point(75, 207)
        Me.Activite.Name = "Activite"
        Me.Activite.Size = New System.Drawing.Size(178, 18)
        Me.Activite.TabIndex = 3
        Me.Activite.Text = "Activité de la société : "
        '
        'Contact
        '
        Me.Contact.AutoSize = True
        Me.Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact.Location = New System.Drawing.Point(75, 252)
        Me.Contact.Name = "Contact"
        Me.Contact.Size = New System.Drawing.Size(173, 18)
        Me.Contact.TabIndex = 5
        Me.Contact.Text = "Téléphone(00229...) : "
        '
        'Adresse
        '
        Me.Adresse.AutoSize = True
        Me.Adresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adresse.Location = New System.Drawing.Point(75, 294)
        Me.Adresse.Name = "Adresse"
        Me.Adresse.Size = New System.Drawing.Size(54, 18)
        Me.Adresse.TabIndex = 6
        Me.Adresse.Text = "Ville : "
        '
        'Mail
        '
        Me.Mail.AutoSize = True
        Me.Mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail.Location = New System.Drawing.Point(75, 341)
        Me.Mail.Name = "Mail"
        Me.Mail.Size = New System.Drawing.Size(172, 18)
        Me.Mail.TabIndex = 7
        Me.Mail.Text = "E-mail de la societé : "
        '
        'Siteweb
        '
        Me.Siteweb.AutoSize = True
        Me.Siteweb.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Siteweb.Location = New System.Drawing.Point(75, 382)
        Me.Siteweb.Name = "Siteweb"
        Me.Siteweb.Size = New System.Drawing.Size(168, 18)
        Me.Siteweb.TabIndex = 8
        Me.Siteweb.Text = "Site web : (Facultatif)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(284, 116)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(233, 20)
        Me.TextBox1.TabIndex = 9
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(284, 162)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(233, 20)
        Me.TextBox2.TabIndex = 10
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(284, 205)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(233, 20)
        Me.TextBox3.TabIndex = 11
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(284, 250)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(233, 20)
        Me.TextBox5.TabIndex = 13
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(284, 292)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(233, 20)
        Me.TextBox6.TabIndex = 14
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(284, 339)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(233, 20)
        Me.TextBox7.TabIndex = 15
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(284, 380)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(233, 20)
        Me.TextBox8.TabIndex = 16
        '
        'Enregistrer
        '
        Me.Enregistrer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enregistrer.Location = New System.Drawing.Point(207, 517)
        Me.Enregistrer.Name = "Enregistrer"
        Me.Enregistrer.Size = New System.Drawing.Size(150, 36)
        Me.Enregistrer.TabIndex = 17
        Me.Enregistrer.Text = "Enregistrer"
        Me.Enregistrer.UseVisualStyleBackColor = True
        '
        'CodeAct
        '
        Me.CodeAct.AutoSize = True
        Me.CodeAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeAct.Location = New System.Drawing.Point(75, 426)
        Me.CodeAct.Name = "CodeAct"
        Me.CodeAct.Size = New System.Drawing.Size(138, 18)
        Me.CodeAct.TabIndex = 18
        Me.CodeAct.Text = "Code d'activation"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(284, 424)
        Me.TextBox4.MaxLength = 23
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(233, 20)
        Me.TextBox4.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(74, 465)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Code admin"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(284, 467)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(233, 20)
        Me.TextBox9.TabIndex = 21
        '
        'Demarrage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(576, 565)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.CodeAct)
        Me.Controls.Add(Me.Enregistrer)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Siteweb)
        Me.Controls.Add(Me.Mail)
        Me.Controls.Add(Me.Adresse)
        Me.Controls.Add(Me.Contact)
        Me.Controls.Add(Me.Activite)
        Me.Controls.Add(Me.Type)
        Me.Controls.Add(Me.Nom)
        Me.Controls.Add(Me.Titre)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(592, 603)
        Me.MinimumSize = New System.Drawing.Size(592, 603)
        Me.Name = "Demarrage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enregistrer votre société"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Titre As System.Windows.Forms.Label
    Friend WithEvents Nom As System.Windows.Forms.Label
    Friend WithEvents [Type] As System.Windows.Forms.Label
    Friend WithEvents Activite As System.Windows.Forms.Label
    Friend WithEvents Contact As System.Windows.Forms.Label
    Friend WithEvents Adresse As System.Windows.Forms.Label
    Friend WithEvents Mail As System.Windows.Forms.Label
    Friend WithEvents Siteweb As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Enregistrer As System.Windows.Forms.Button
    Friend WithEvents CodeAct As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
End Class
