''' <summary>
''' Checks the first launch and a later one through the program's default main window. With no
''' licence file, Demarrage is shown and the main window stays hidden. A wrong code is refused with
''' one message and leaves the licence file absent. The right code writes the licence, company and
''' config files and brings the main window up. A later launch reads the saved company, stock and
''' client files back into the main window and rebuilds its search tables.
''' </summary>
Public Class DemarrageTests
    Inherits TestSurDonnees

    <Fact>
    Public Sub PremierLancement_RefuseUnMauvaisCodePuisEnregistreLaSociete()
        Demarrer()
        Assert.False(FenetrePrincipale.Visible)
        Assert.True(FenetreDemarrage.Visible)

        Remplir(FenetreDemarrage, "AAAAA-BBBBB-CCCCC-DDDDD")
        Dim messages = Boites.Cliquer(FenetreDemarrage.Enregistrer)
        Assert.Equal({"Erreur du code d'activation ou des données entrées ! Veuillez bien vouloir recommencer."}, messages)
        Assert.False(File.Exists(FenetrePrincipale.PATHFICHIER))
        ' The company file exists but is still empty after the refusal, so nothing from the form
        ' was written.
        Assert.Equal("", File.ReadAllText(FenetrePrincipale.SavFile))
        Assert.True(FenetreDemarrage.Visible)

        ' Only the code changes; the other fields keep what Remplir put there.
        FenetreDemarrage.TextBox4.Text = CodeActivation
        FenetreDemarrage.Enregistrer.PerformClick()
        Attendre()
        Assert.True(File.Exists(FenetrePrincipale.PATHFICHIER))
        Assert.True(FenetrePrincipale.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of Demarrage)())
        Assert.Equal("Boutique Lumière", Lire(FenetrePrincipale.SavFile).Tables("societe").Rows(0)("Nom"))
        ' The config file must hold seven lines, one for each element of par.
        Assert.Equal(7, File.ReadAllLines(FenetrePrincipale.config).Length)
    End Sub

    <Fact>
    Public Sub LancementSuivant_RelitLaSocieteLeStockEtLesClients()
        Inscrire()
        Dim ajout As Ajouter
        FenetrePrincipale.BoutonAjouter.PerformClick()
        ajout = Ouverte(Of Ajouter)()
        ajout.ProdText.Text = "Savon"
        ajout.CodeText.Text = "SAV01"
        ajout.QteText.Text = "12"
        ajout.PrixAchatText.Text = "150"
        ajout.PUniteText.Text = "200"
        ajout.Valider.PerformClick()

        ' Demarrer drops every form and default instance, so a fresh Gestionnaire runs Load and
        ' now finds the licence file.
        Demarrer()
        Assert.True(FenetrePrincipale.Visible)
        Assert.True(FenetrePrincipale.lire)
        Assert.Empty(Application.OpenForms.OfType(Of Demarrage)())
        Assert.Equal("Boutique Lumière", FenetrePrincipale.SavDat.Tables("societe").Rows(0)("Nom"))
        Assert.Equal("Savon", FenetrePrincipale.StockView.Rows(0).Cells("Produit").Value)
        ' The client table holds only its placeholder row, whose Nom is a single space.
        Assert.Equal(" ", FenetrePrincipale.ClientsView.Rows(0).Cells("Nom").Value)
        Assert.Equal(5, FenetrePrincipale.ListView1.Columns.Count)
        ' Load removes rech2 and adds it again empty, and this new table is the one bound to the
        ' grid.
        Assert.Same(FenetrePrincipale.RechDat.Tables("rech2"), FenetrePrincipale.ResultatText.DataSource)
    End Sub
End Class
