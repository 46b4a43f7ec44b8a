<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gestionnaire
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gestionnaire))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StockView = New System.Windows.Forms.DataGridView()
        Me.ClientsView = New System.Windows.Forms.DataGridView()
        Me.ResultatText = New System.Windows.Forms.DataGridView()
        Me.ResultatText2 = New System.Windows.Forms.DataGridView()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.BoutonAjouter = New System.Windows.Forms.Button()
        Me.BoutonModifier = New System.Windows.Forms.Button()
        Me.BoutonSupprimer = New System.Windows.Forms.Button()
        Me.BoutonVendre = New System.Windows.Forms.Button()
        Me.BoutonClient = New System.Windows.Forms.Button()
        Me.ValiderVente = New System.Windows.Forms.Button()
        Me.AnnulerVente = New System.Windows.Forms.Button()
        Me.BoutonRapport = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.NomClientText = New System.Windows.Forms.TextBox()
        Me.JourText = New System.Windows.Forms.TextBox()
        Me.Mois = New System.Windows.Forms.TextBox()
        Me.Anne = New System.Windows.Forms.TextBox()
        Me.RechercheProduit = New System.Windows.Forms.TextBox()
        Me.RechercheClient = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.StockView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientsView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultatText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultatText2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mon Gestionnaire"
        '
        'StockView
        '
        Me.StockView.AllowUserToAddRows = False
        Me.StockView.AllowUserToDeleteRows = False
        Me.StockView.BackgroundColor = System.Drawing.SystemColors.Window
        Me.StockView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StockView.Location = New System.Drawing.Point(12, 65)
        Me.StockView.Name = "StockView"
        Me.StockView.ReadOnly = True
        Me.StockView.Size = New System.Drawing.Size(600, 230)
        Me.StockView.TabIndex = 1
        '
        'ClientsView
        '
        Me.ClientsView.AllowUserToAddRows = False
        Me.ClientsView.AllowUserToDeleteRows = False
        Me.ClientsView.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ClientsView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ClientsView.Location = New System.Drawing.Point(12, 325)
        Me.ClientsView.Name = "ClientsView"
        Me.ClientsView.ReadOnly = True
        Me.ClientsView.Size = New System.Drawing.Size(600, 150)
        Me.ClientsView.TabIndex = 2
        '
        'ResultatText
        '
        Me.ResultatText.AllowUserToAddRows = False
        Me.ResultatText.AllowUserToDeleteRows = False
        Me.ResultatText.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ResultatText.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultatText.Location = New System.Drawing.Point(12, 520)
        Me.ResultatText.Name = "ResultatText"
        Me.ResultatText.ReadOnly = True
        Me.ResultatText.Size = New System.Drawing.Size(600, 168)
        Me.ResultatText.TabIndex = 3
        '
        'ResultatText2
        '
        Me.ResultatText2.AllowUserToAddRows = False
        Me.ResultatText2.AllowUserToDeleteRows = False
        Me.ResultatText2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ResultatText2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultatText2.Location = New System.Drawing.Point(625, 520)
        Me.ResultatText2.Name = "ResultatText2"
        Me.ResultatText2.ReadOnly = True
        Me.ResultatText2.Size = New System.Drawing.Size(563, 168)
        Me.ResultatText2.TabIndex = 4
        '
        'ListView1
        '
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(810, 65)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(378, 200)
        Me.ListView1.TabIndex = 5
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'BoutonAjouter
        '
        Me.BoutonAjouter.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAjouter.Location = New System.Drawing.Point(625, 65)
        Me.BoutonAjouter.Name = "BoutonAjouter"
        Me.BoutonAjouter.Size = New System.Drawing.Size(170, 30)
        Me.BoutonAjouter.TabIndex = 6
        Me.BoutonAjouter.Text = "Ajouter un produit"
        Me.BoutonAjouter.UseVisualStyleBackColor = True
        '
        'BoutonModifier
        '
        Me.BoutonModifier.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonModifier.Location = New System.Drawing.Point(625, 100)
        Me.BoutonModifier.Name = "BoutonModifier"
        Me.BoutonModifier.Size = New System.Drawing.Size(170, 30)
        Me.BoutonModifier.TabIndex = 7
        Me.BoutonModifier.Text = "Modifier un produit"
        Me.BoutonModifier.UseVisualStyleBackColor = True
        '
        'BoutonSupprimer
        '
        Me.BoutonSupprimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonSupprimer.Location = New System.Drawing.Point(625, 135)
        Me.BoutonSupprimer.Name = "BoutonSupprimer"
        Me.BoutonSupprimer.Size = New System.Drawing.Size(170, 30)
        Me.BoutonSupprimer.TabIndex = 8
        Me.BoutonSupprimer.Text = "Supprimer un produit"
        Me.BoutonSupprimer.UseVisualStyleBackColor = True
        '
        'BoutonVendre
        '
        Me.BoutonVendre.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonVendre.Location = New System.Drawing.Point(625, 170)
        Me.BoutonVendre.Name = "BoutonVendre"
        Me.BoutonVendre.Size = New System.Drawing.Size(170, 30)
        Me.BoutonVendre.TabIndex = 9
        Me.BoutonVendre.Text = "Vendre"
        Me.BoutonVendre.UseVisualStyleBackColor = True
        '
        'BoutonClient
        '
        Me.BoutonClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonClient.Location = New System.Drawing.Point(625, 325)
        Me.BoutonClient.Name = "BoutonClient"
        Me.BoutonClient.Size = New System.Drawing.Size(170, 30)
        Me.BoutonClient.TabIndex = 10
        Me.BoutonClient.Text = "Nouveau client"
        Me.BoutonClient.UseVisualStyleBackColor = True
        '
        'ValiderVente
        '
        Me.ValiderVente.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValiderVente.Location = New System.Drawing.Point(810, 335)
        Me.ValiderVente.Name = "ValiderVente"
        Me.ValiderVente.Size = New System.Drawing.Size(180, 30)
        Me.ValiderVente.TabIndex = 11
        Me.ValiderVente.Text = "Valider la vente"
        Me.ValiderVente.UseVisualStyleBackColor = True
        '
        'AnnulerVente
        '
        Me.AnnulerVente.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnulerVente.Location = New System.Drawing.Point(1008, 335)
        Me.AnnulerVente.Name = "AnnulerVente"
        Me.AnnulerVente.Size = New System.Drawing.Size(180, 30)
        Me.AnnulerVente.TabIndex = 12
        Me.AnnulerVente.Text = "Annuler la vente"
        Me.AnnulerVente.UseVisualStyleBackColor = True
        '
        'BoutonRapport
        '
        Me.BoutonRapport.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonRapport.Location = New System.Drawing.Point(1010, 423)
        Me.BoutonRapport.Name = "BoutonRapport"
        Me.BoutonRapport.Size = New System.Drawing.Size(178, 25)
        Me.BoutonRapport.TabIndex = 13
        Me.BoutonRapport.Text = "Imprimer le rapport"
        Me.BoutonRapport.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(880, 274)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        Me.TextBox2.TabIndex = 14
        '
        'NomClientText
        '
        Me.NomClientText.Location = New System.Drawing.Point(950, 304)
        Me.NomClientText.Name = "NomClientText"
        Me.NomClientText.Size = New System.Drawing.Size(238, 20)
        Me.NomClientText.TabIndex = 15
        '
        'JourText
        '
        Me.JourText.Location = New System.Drawing.Point(810, 425)
        Me.JourText.Name = "JourText"
        Me.JourText.Size = New System.Drawing.Size(50, 20)
        Me.JourText.TabIndex = 16
        '
        'Mois
        '
        Me.Mois.Location = New System.Drawing.Point(870, 425)
        Me.Mois.Name = "Mois"
        Me.Mois.Size = New System.Drawing.Size(50, 20)
        Me.Mois.TabIndex = 17
        '
        'Anne
        '
        Me.Anne.Location = New System.Drawing.Point(930, 425)
        Me.Anne.Name = "Anne"
        Me.Anne.Size = New System.Drawing.Size(70, 20)
        Me.Anne.TabIndex = 18
        '
        'RechercheProduit
        '
        Me.RechercheProduit.Location = New System.Drawing.Point(215, 490)
        Me.RechercheProduit.Name = "RechercheProduit"
        Me.RechercheProduit.Size = New System.Drawing.Size(200, 20)
        Me.RechercheProduit.TabIndex = 19
        '
        'RechercheClient
        '
        Me.RechercheClient.Location = New System.Drawing.Point(820, 490)
        Me.RechercheClient.Name = "RechercheClient"
        Me.RechercheClient.Size = New System.Drawing.Size(200, 20)
        Me.RechercheClient.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Stock"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 302)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Clients"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(810, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Vente en cours"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(810, 275)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 20)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Total :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(810, 305)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Nom du client :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(810, 400)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(249, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Rapport (jour / mois / année) :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 490)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(198, 20)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Rechercher un produit :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(625, 490)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(189, 20)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Rechercher un client :"
        '
        'Gestionnaire
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RechercheClient)
        Me.Controls.Add(Me.RechercheProduit)
        Me.Controls.Add(Me.Anne)
        Me.Controls.Add(Me.Mois)
        Me.Controls.Add(Me.JourText)
        Me.Controls.Add(Me.NomClientText)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.BoutonRapport)
        Me.Controls.Add(Me.AnnulerVente)
        Me.Controls.Add(Me.ValiderVente)
        Me.Controls.Add(Me.BoutonClient)
        Me.Controls.Add(Me.BoutonVendre)
        Me.Controls.Add(Me.BoutonSupprimer)
        Me.Controls.Add(Me.BoutonModifier)
        Me.Controls.Add(Me.BoutonAjouter)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ResultatText2)
        Me.Controls.Add(Me.ResultatText)
        Me.Controls.Add(Me.ClientsView)
        Me.Controls.Add(Me.StockView)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Gestionnaire"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mon Gestionnaire"
        CType(Me.StockView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientsView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultatText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultatText2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StockView As System.Windows.Forms.DataGridView
    Friend WithEvents ClientsView As System.Windows.Forms.DataGridView
    Friend WithEvents ResultatText As System.Windows.Forms.DataGridView
    Friend WithEvents ResultatText2 As System.Windows.Forms.DataGridView
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents BoutonAjouter As System.Windows.Forms.Button
    Friend WithEvents BoutonModifier As System.Windows.Forms.Button
    Friend WithEvents BoutonSupprimer As System.Windows.Forms.Button
    Friend WithEvents BoutonVendre As System.Windows.Forms.Button
    Friend WithEvents BoutonClient As System.Windows.Forms.Button
    Friend WithEvents ValiderVente As System.Windows.Forms.Button
    Friend WithEvents AnnulerVente As System.Windows.Forms.Button
    Friend WithEvents BoutonRapport As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents NomClientText As System.Windows.Forms.TextBox
    Friend WithEvents JourText As System.Windows.Forms.TextBox
    Friend WithEvents Mois As System.Windows.Forms.TextBox
    Friend WithEvents Anne As System.Windows.Forms.TextBox
    Friend WithEvents RechercheProduit As System.Windows.Forms.TextBox
    Friend WithEvents RechercheClient As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
