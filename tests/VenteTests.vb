''' <summary>
''' Drives the sales workflow of the main window through its own controls, on data prepared by the
''' inherited base class. Each test stocks products through Approvisionner, then sells, validates,
''' cancels or searches, and checks the list view, running total, data sets and written files.
''' Message boxes come back as lists of their texts, so an empty list means the action went through
''' without any message. Demarrer restarts the window between phases, showing what is reloaded from
''' the files and that a sale begun after a restart behaves the same way.
''' </summary>
Public Class VenteTests
    Inherits TestSurDonnees

    ''' <summary>
    ''' Savon gets 12 units with 150 and 200 as its last two figures, and Riz gets 10 with 100 and
    ''' 150; every expected total below follows from these, e.g. one Savon sells for 200 at a profit
    ''' of 50.
    ''' </summary>
    Private Sub Approvisionner()
        Inscrire()
        AjouterProduit("Savon", "SAV01", "12", "150", "200")
        AjouterProduit("Riz", "RIZ01", "10", "100", "150")
    End Sub

    <Fact>
    Public Sub Vendre_AjouteLesLignesALaVenteEnCours()
        Approvisionner()
        FenetrePrincipale.BoutonVendre.PerformClick()
        Dim vente = Ouverte(Of Vendre)()
        vente.ComboBox1.SelectedItem = "Savon"
        Assert.Equal("200", vente.TextBox2.Text)
        vente.TextBox1.Text = "3"
        Assert.Empty(Boites.Cliquer(vente.OkPrix))
        ' 3 units at 200 give 600, and the second box shows 150, the profit 3 × (200 − 150).
        Assert.Equal({"600", "150"}, {vente.TextBox3.Text, vente.TextBox4.Text})
        Assert.Empty(Boites.Cliquer(vente.Ok))
        Assert.Empty(Application.OpenForms.OfType(Of Vendre)())
        ' Ok closes the form but leaves the sale open in the main window, with the running total
        ' at 600.
        Assert.True(FenetrePrincipale.cont)
        Assert.Equal(600, FenetrePrincipale.sommetot)

        FenetrePrincipale.BoutonVendre.PerformClick()
        vente = Ouverte(Of Vendre)()
        ' A partial code is enough to select Riz from its code RIZ01.
        vente.CodeText.Text = "RI"
        Assert.Equal("Riz", vente.ComboBox1.Text)
        vente.TextBox1.Text = "2"
        Assert.Empty(Boites.Cliquer(vente.OkPrix))
        Assert.Empty(Boites.Cliquer(vente.Ok))
        Assert.Empty(VendreLigne("Savon", "4"))

        Dim lignes = FenetrePrincipale.ListView1.Items.Cast(Of ListViewItem)().Select(Function(l) String.Join(" ", l.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)))
        ' A product sold twice gives two separate numbered lines, and the grand total is 600 + 300
        ' + 800 = 1700.
        Assert.Equal({"1 Savon 3 200 600", "2 Riz 2 150 300", "3 Savon 4 200 800"}, lignes)
        Assert.Equal("1700", FenetrePrincipale.TextBox2.Text)
        Dim savon = FenetrePrincipale.MonDataSet3.Tables("vente").Select("nom = 'Savon'").Single()
        ' Savon's running row: 12 − 3 − 4 leaves 5, 3 + 4 = 7 sold, 600 + 800 = 1400 in sales, 150
        ' + 200 = 350 profit, and 5 left × 150 = 750 stock value.
        Assert.Equal({5, 7, 1400, 350, 750}, {savon("t0"), savon("t1"), savon("t2"), savon("t3"), savon("t4")})
    End Sub

    <Fact>
    Public Sub Vendre_RefuseTropDeQuantiteUnProduitEpuiseEtDesLettres()
        Approvisionner()
        AjouterProduit("Sel", "SEL01", "0", "10", "20")
        ' 13 exceeds the 12 in stock; each refusal is followed by a second message asking for Ok
        ' first.
        Assert.Equal({"Ce Produit n'est n'est pas assez dans le stock pour cette vente.", "Erreur! cliquez sur le bouton ok d'abord"}, VendreLigne("Savon", "13"))
        Assert.Equal({"Vous avez entré des lettres à la place des chiffres. Merci de revoir les champs.", "Erreur! cliquez sur le bouton ok d'abord"}, VendreLigne("Savon", "trois"))
        Assert.Equal({"La quantité vendue doit être supérieure à zéro.", "Erreur! cliquez sur le bouton ok d'abord"}, VendreLigne("Savon", "-3"))
        Assert.Contains("Ce Produit est fini dans le stock et ne peut être vendu.", VendreLigne("Sel", "1"))
        ' A second line of the same product is measured against what the first one left.
        Assert.Empty(VendreLigne("Savon", "10"))
        ' After 10 Savon only 2 remain, so 3 is refused, 2 is accepted and empties the stock, and
        ' one more unit then gets a different refusal.
        Assert.Equal({"Ce Produit n'est n'est pas assez dans le stock pour cette vente.", "Erreur! cliquez sur le bouton ok d'abord"}, VendreLigne("Savon", "3"))
        Assert.Empty(VendreLigne("Savon", "2"))
        Assert.Contains("Le reste de ce produit vient d'être vendu.", VendreLigne("Savon", "1"))
        ' Only the lines of 10 and 2 were added: 12 × 200 = 2400.
        Assert.Equal(2, FenetrePrincipale.ListView1.Items.Count)
        Assert.Equal(2400, FenetrePrincipale.sommetot)
    End Sub

    <Fact>
    Public Sub ApresRedemarrage_ModifierEtSupprimerRefusentPendantUneVente()
        Approvisionner()
        Demarrer()
        ' This sale starts after the restart, and while it is open, editing and deleting products
        ' are refused and their forms never appear.
        Assert.Empty(VendreLigne("Riz", "2"))
        Assert.Equal({"Vous avez une vente en cours"}, Boites.Cliquer(FenetrePrincipale.BoutonModifier))
        Assert.Equal({"Vous avez une vente en cours"}, Boites.Cliquer(FenetrePrincipale.BoutonSupprimer))
        Attendre()
        Assert.Empty(Application.OpenForms.OfType(Of Modifier)())
        Assert.Empty(Application.OpenForms.OfType(Of SupprimerProduit)())
        Assert.Equal(2, FenetrePrincipale.MonDataSet.Tables("stock").Rows.Count)
        Assert.Equal("300", FenetrePrincipale.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub ValiderLaVente_EcritLeStockLesVentesEtLaCommandePuisLaFerme()
        Approvisionner()
        VendreLigne("Savon", "3")
        VendreLigne("Riz", "2")
        VendreLigne("Savon", "4")
        ' Captured before validating, since the sale date written to the report must equal this
        ' value.
        Dim datvend = FenetrePrincipale.datvend
        FenetrePrincipale.NomClientText.Text = "Dossou"
        Assert.Empty(Boites.Cliquer(FenetrePrincipale.ValiderVente))

        Dim stock = Lire(FenetrePrincipale.SavStockFile).Tables("stock")
        Dim savon = stock.Select("Produit = 'Savon'").Single()
        ' The stock file holds the figures traced in the first test, written as text, while the
        ' grid below shows them as numbers.
        Assert.Equal({"5", "7", "1400", "350", "750"}, {savon("Qte"), savon("Nombredejavendus"), savon("Montantdesventes"), savon("Beneficefait"), savon("ValeurduStock")})
        Assert.Equal("8", stock.Select("Produit = 'Riz'").Single()("Qte"))
        Assert.Equal(5, FenetrePrincipale.StockView.Rows(0).Cells("Qte").Value)
        Dim rapport = Lire(FenetrePrincipale.Rapport)
        Dim ventes = rapport.Tables("vend").Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray.Take(5)))
        ' The fifth field is the line's profit, e.g. Riz 2 × (150 − 100) = 100.
        Assert.Equal({"Savon 3 200 600 150", "Riz 2 150 300 100", "Savon 4 200 800 200"}, ventes)
        Assert.Equal(datvend, CDate(rapport.Tables("vend").Rows(0)("Date")))
        Dim commande = Lire(FenetrePrincipale.BDDFile).Tables("commande").Rows.Cast(Of DataRow)().Last()
        Assert.Equal({"Dossou", "1700"}, {commande("Nomcli"), commande("Total")})
        ' After validation, the report's vente table is left with one row whose name is a single
        ' space.
        Assert.Equal(" ", Assert.Single(rapport.Tables("vente").Rows.Cast(Of DataRow)())("nom"))
        ' Validation clears the list, total and open-sale flag, so Modifier opens its form again.
        Assert.Equal({0, 0}, {FenetrePrincipale.ListView1.Items.Count, FenetrePrincipale.sommetot})
        Assert.False(FenetrePrincipale.cont)
        Assert.Equal("", FenetrePrincipale.TextBox2.Text)
        Assert.Empty(Boites.Cliquer(FenetrePrincipale.BoutonModifier))
        Assert.Single(Application.OpenForms.OfType(Of Modifier)())

        ' After a restart the remaining 5 Savon sell out to 0, and the report gains a fourth row
        ' on top of the first sale's three.
        Demarrer()
        Assert.Empty(VendreLigne("Savon", "5"))
        Assert.Empty(Boites.Cliquer(FenetrePrincipale.ValiderVente))
        Assert.Equal("0", Lire(FenetrePrincipale.SavStockFile).Tables("stock").Select("Produit = 'Savon'").Single()("Qte"))
        Assert.Equal(4, Lire(FenetrePrincipale.Rapport).Tables("vend").Rows.Count)
    End Sub

    <Fact>
    Public Sub AnnulerLaVente_JournaliseLesLignesEtLaisseLeStock()
        Approvisionner()
        VendreLigne("Savon", "3")
        Assert.Empty(Boites.Cliquer(FenetrePrincipale.AnnulerVente))

        Dim rapport = Lire(FenetrePrincipale.Rapport)
        ' Cancelling records the line in the ajout table with mode Annulé, 600 under Prix and
        ' Total and 150 under PV, while vend's first row stays blank and the stock file still
        ' shows 12.
        Dim annule = rapport.Tables("ajout").Select("Mode = 'Annulé'").Single()
        Assert.Equal({"Savon", "3", "600", "150", "600"}, {annule("Produit"), annule("Qte"), annule("Prix"), annule("PV"), annule("Total")})
        Assert.Equal(" ", rapport.Tables("vend").Rows(0)("Produit"))
        Assert.Equal("12", Lire(FenetrePrincipale.SavStockFile).Tables("stock").Rows(0)("Qte"))
        ' Cancelling also empties the list and closes the open sale.
        Assert.Equal(0, FenetrePrincipale.ListView1.Items.Count)
        Assert.False(FenetrePrincipale.cont)
    End Sub

    <Fact>
    Public Sub RechercheProduit_RemplitLesResultatsAvantEtApresRedemarrage()
        Approvisionner()
        FenetrePrincipale.RechercheProduit.Text = "Ri"
        ' Typing in the search box fills the results directly, and only Riz matches.
        Dim trouve = Assert.Single(FenetrePrincipale.ResultatText.Rows.Cast(Of DataGridViewRow)())
        Assert.Equal({"Riz", 10, 150}, {trouve.Cells("Produit").Value, trouve.Cells("Qte").Value, trouve.Cells("Prix de Vente").Value})
        Assert.Empty(AjouterProduit("Sucre", "SUC01", "4", "50", "75"))

        Demarrer()
        ' After the restart the result grid starts empty, and Sucre, added before the restart, is
        ' found with Savon.
        Assert.Equal(0, FenetrePrincipale.ResultatText.Rows.Count)
        FenetrePrincipale.RechercheProduit.Text = "S"
        Assert.Equal({"Savon", "Sucre"}, FenetrePrincipale.RechDat.Tables("rech2").Rows.Cast(Of DataRow)().Select(Function(r) r("Produit")))
    End Sub

    <Fact>
    Public Sub RechercheClient_RemplitLesResultats()
        Inscrire()
        NouveauClientSaisi("Dossou", "Jean", "97000001", "Cotonou")
        ' Both clients share every field but the name, so the single match shows the search
        ' applies to the name.
        NouveauClientSaisi("Adjovi", "Jean", "97000001", "Cotonou")
        FenetrePrincipale.RechercheClient.Text = "Adj"
        Dim trouve = Assert.Single(FenetrePrincipale.ResultatText2.Rows.Cast(Of DataGridViewRow)())
        Assert.Equal({"Adjovi", "Jean", "97000001", "Cotonou"}, {trouve.Cells("Nom").Value, trouve.Cells("Prenoms").Value, trouve.Cells("Contact").Value, trouve.Cells("Adresse").Value})
    End Sub
End Class
