''' <summary>
''' Drives the stock and client forms through the main window's buttons. After each action it checks
''' both the grids and the files saved behind them. It covers an addition with its code, history row
''' and picture, refused entries, quantity and price changes, deletions after a restart, and a
''' client entered twice.
''' </summary>
Public Class StockTests
    Inherits TestSurDonnees

    ''' <summary>
    ''' Writes a blank 20×10 PNG into the test folder to serve as the chosen picture.
    ''' </summary>
    Private Function Image(nom As String) As String
        Dim chemin = Path.Combine(Dossier, nom)
        Using b As New Drawing.Bitmap(20, 10)
            b.Save(chemin, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return chemin
    End Function

    ''' <summary>
    ''' The product picture is expected under the data folder, named after the product and joined
    ''' with "\" the way the program builds its paths.
    ''' </summary>
    Private Function ImageDuProduit(produit As String) As String
        Return FenetrePrincipale.mypath & "\gestdocs\images\" & produit & ".png"
    End Function

    <Fact>
    Public Sub Ajouter_EnregistreLeProduitSonCodeSonHistoriqueEtSonImage()
        Inscrire()
        FenetrePrincipale.BoutonAjouter.PerformClick()
        Dim ajout = Ouverte(Of Ajouter)()
        ajout.ProdText.Text = "Savon"
        ajout.CodeText.Text = "SAV01"
        ajout.QteText.Text = "12"
        ajout.PrixAchatText.Text = "150"
        ajout.PUniteText.Text = "200"
        ' The file dialog belongs to the main window; Boites accepts it with this preset name.
        FenetrePrincipale.OpenFileDialog1.FileName = Image("photo.png")
        Assert.Empty(Boites.Cliquer(ajout.ChoixImage))
        Assert.Empty(Boites.Cliquer(ajout.Valider))

        Assert.True(File.Exists(ImageDuProduit("Savon")))
        Dim ligne = Assert.Single(FenetrePrincipale.StockView.Rows.Cast(Of DataGridViewRow)())
        ' The stock value uses the purchase price, 12×150=1800, not the selling price.
        Assert.Equal({"Savon", 12, 200, 1800}, {ligne.Cells("Produit").Value, ligne.Cells("Qte").Value, ligne.Cells("PrixdeVenteUnitaire").Value, ligne.Cells("ValeurduStock").Value})
        ' The new code is the second row of cod, after the row already there.
        Assert.Equal("SAV01", Lire(FenetrePrincipale.BDDFile).Tables("cod").Rows(1)("Code"))
        Dim historique = Assert.Single(Lire(FenetrePrincipale.Rapport).Tables("ajout").Rows.Cast(Of DataRow)())
        ' The history total equals the stock value of the added quantity.
        Assert.Equal({"Savon", "Ajout", "1800"}, {historique("Produit"), historique("Mode"), historique("Total")})
        Assert.Equal("Savon", Lire(FenetrePrincipale.SavStockFile).Tables("stock").Rows(0)("Produit"))

        ' A dialog cancelled for the next product gives it no picture, not the last one chosen.
        FenetrePrincipale.BoutonAjouter.PerformClick()
        ajout = Ouverte(Of Ajouter)()
        ajout.ProdText.Text = "Riz"
        Assert.Empty(Boites.Cliquer(AddressOf ajout.ChoixImage.PerformClick, annuler:=True))
        Assert.False(File.Exists(ImageDuProduit("Riz")))
    End Sub

    <Fact>
    Public Sub Ajouter_RefuseUnNomExistantDesLettresEtUnNomVide()
        Inscrire()
        Assert.Empty(AjouterProduit("Savon", "SAV01", "12", "150", "200"))
        ' After a duplicate name, letters in a number and an empty name are each refused with one
        ' message, the valid Riz still goes in, so the stock holds just two rows.
        Assert.Equal({"ce produit existe dejà"}, AjouterProduit("Savon", "SAV02", "1", "1", "1"))
        Assert.Equal({"Vous avez entré des lettres à la place des chiffres. Merci de recommencer."}, AjouterProduit("Riz", "RIZ01", "dix", "1", "1"))
        Assert.Equal({"Erreur de saisie"}, AjouterProduit("", "X", "1", "1", "1"))
        Assert.Empty(AjouterProduit("Riz", "RIZ01", "10", "100", "150"))
        Assert.Equal(2, FenetrePrincipale.MonDataSet.Tables("stock").Rows.Count)
    End Sub

    <Fact>
    Public Sub Modifier_AjouteRetireChangeLesPrixEtLImage()
        Inscrire()
        AjouterProduit("Savon", "SAV01", "12", "150", "200")
        ' The quantity goes 12+5−2=15. The prices then become 160 and 220, so the stock value is
        ' 15×160=2400.
        Assert.Empty(ModifierProduit("Savon", 1, "5", "150", "200"))
        Assert.Empty(ModifierProduit("Savon", 2, "2", "150", "200"))
        Assert.Empty(ModifierProduit("Savon", 0, "0", "160", "220"))
        ' Repeating the same prices changes nothing, so it is refused and adds no history row.
        Assert.Equal({"Vous n'avez fait aucune modification"}, ModifierProduit("Savon", 0, "0", "160", "220"))

        Dim stock = Lire(FenetrePrincipale.SavStockFile).Tables("stock").Rows(0)
        Assert.Equal({"15", "220", "160", "2400"}, {stock("Qte"), stock("PrixdeVenteUnitaire"), stock("Prixdachatdelunite"), stock("ValeurduStock")})
        Dim modes = Lire(FenetrePrincipale.Rapport).Tables("ajout").Rows.Cast(Of DataRow)().Select(Function(r) r("Mode") & r("Qte"))
        ' Each accepted change leaves one history row. The price-only change is logged with mode
        ' "-" and quantity 0.
        Assert.Equal({"Ajout12", "Ajout5", "Retrait2", "-0"}, modes)

        FenetrePrincipale.BoutonModifier.PerformClick()
        Dim modif = Ouverte(Of Modifier)()
        modif.ProdText.SelectedItem = "Savon"
        ' No picture has been saved for Savon yet, so the box starts empty.
        Assert.Null(modif.PictureBox1.Image)
        FenetrePrincipale.OpenFileDialog1.FileName = Image("nouvelle.png")
        Assert.Empty(Boites.Cliquer(modif.ChoixImage))
        ' With only the picture changed, the data message comes first and the picture confirmation
        ' second.
        Assert.Equal({"Vous n'avez fait aucune modification", "l'image a bien été ajoutée"}, Boites.Cliquer(modif.Valider))
        Assert.True(File.Exists(ImageDuProduit("Savon")))

        FenetrePrincipale.BoutonModifier.PerformClick()
        modif = Ouverte(Of Modifier)()
        modif.ProdText.SelectedItem = "Savon"
        ' Reopening Modifier loads the saved picture.
        Assert.NotNull(modif.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub Supprimer_ApresRedemarrage_RetireLeProduitEtRefuseLeSeul()
        Inscrire()
        AjouterProduit("Savon", "SAV01", "12", "150", "200")
        AjouterProduit("Riz", "RIZ01", "10", "100", "150")
        ' The restart makes the deletions work on stock read back from the files.
        Demarrer()

        Assert.Empty(SupprimerLeProduit("Savon"))
        Assert.Empty(AjouterProduit("Sucre", "SUC01", "4", "50", "75"))
        Assert.Empty(SupprimerLeProduit("Riz"))
        ' Sucre is now the only product left, so its deletion is refused.
        Assert.Equal({"le produit entré n'existe pas ou ne peut être supprimé parce qu'il est le seul dans la base de donnée !"}, SupprimerLeProduit("Sucre"))

        Assert.Equal({"Sucre"}, Lire(FenetrePrincipale.SavStockFile).Tables("stock").Rows.Cast(Of DataRow)().Select(Function(r) r("Produit")))
        Dim suppressions = Lire(FenetrePrincipale.Rapport).Tables("ajout").Select("Mode = 'Suppression'")
        Assert.Equal({"Savon", "Riz"}, suppressions.Select(Function(r) r("Produit")))
    End Sub

    <Fact>
    Public Sub NouveauClient_AjouteLeClientPuisMetAJourSonContact()
        Inscrire()
        Assert.Empty(NouveauClientSaisi("Dossou", "Jean", "97000001", "Cotonou"))
        ' The same name entered again updates the contact and address of the existing row instead
        ' of adding a new one.
        Assert.Equal({"le contact existe dejà et donc a été modifié!"}, NouveauClientSaisi("Dossou", "Jean", "97000002", "Porto-Novo"))

        Dim ligne = Assert.Single(FenetrePrincipale.ClientsView.Rows.Cast(Of DataGridViewRow)())
        Assert.Equal({"Dossou", "97000002", "Porto-Novo"}, {ligne.Cells("Nom").Value, ligne.Cells("Contact").Value, ligne.Cells("Adresse").Value})
        Dim enregistre = Assert.Single(Lire(FenetrePrincipale.SavClientFile).Tables("clients").Rows.Cast(Of DataRow)())
        Assert.Equal("97000002", enregistre("Contact"))
    End Sub
End Class
