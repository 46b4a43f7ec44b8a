Imports System.Text.RegularExpressions

''' <summary>
''' Each report is printed into the test's own folder, and its text is read back from the PDF page
''' content.
''' </summary>
Public Class RapportTests
    Inherits TestSurDonnees

    ''' <summary>
    ''' Prints the report of the day, month and year given, in the folder chosen in the dialog.
    ''' Under Mono the file is complete when Process.Start fails to open it.
    ''' </summary>
    Private Function Imprimer(jour As String, mois As String, annee As String, ByRef messages As List(Of String)) As List(Of String)
        FenetrePrincipale.JourText.Text = jour
        FenetrePrincipale.Mois.Text = mois
        FenetrePrincipale.Anne.Text = annee
        ' Boites accepts the folder dialog with this preset path.
        FenetrePrincipale.FolderBrowserDialog1.SelectedPath = Dossier
        Dim erreur As Exception = Nothing
        messages = Boites.Cliquer(AddressOf FenetrePrincipale.BoutonRapport.PerformClick, erreur)
        Assert.IsType(Of ComponentModel.Win32Exception)(erreur)
        ' The pattern looks in the folder's parent for a name that starts with the folder's own
        ' name and a backslash. Assert.Single requires exactly one such report.
        Dim pdf = Assert.Single(Directory.GetFiles(Path.GetDirectoryName(Dossier), Path.GetFileName(Dossier) & "\Rapport du *.pdf"))
        Dim morceaux As New List(Of String)
        Dim lecteur As New iTextSharp.text.pdf.PdfReader(pdf)
        For page As Integer = 1 To lecteur.NumberOfPages
            ' Code page 1252 maps each byte of the content stream to one character, so accented
            ' letters survive.
            Dim contenu = Text.Encoding.GetEncoding(1252).GetString(lecteur.GetPageContent(page))
            ' Group 1 is the text inside each parenthesised string drawn by Tj, with escape pairs
            ' kept as they are; "(Savon) Tj" gives "Savon".
            morceaux.AddRange(Regex.Matches(contenu, "\(((?:\\.|[^\\)])*)\)\s*Tj").Cast(Of Match)().Select(Function(m) m.Groups(1).Value))
        Next
        lecteur.Close()
        ' The file is deleted so the next Imprimer in the same test again finds a single report.
        File.Delete(pdf)
        Return morceaux
    End Function

    ''' <summary>
    ''' The six tables in the order the report writes them (additions, withdrawals, price changes,
    ''' deletions, cancellations, sales), each with its rows after its header; they follow the text.
    ''' </summary>
    Private Shared Function Tableaux(texte As List(Of String)) As String()
        ' Cells before the first "Date" hold the company header and are dropped; the rest are
        ' joined with spaces.
        Dim cellules = String.Join(" ", texte.Skip(texte.IndexOf("Date")))
        ' Since the joined text starts with the header, the first split piece is empty and
        ' removed; each piece left begins with the rest of its header.
        Return cellules.Split({"Date Produit Qte "}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) t.Trim()).ToArray()
    End Function

    <Fact>
    Public Sub RapportDuJour_MontreChaqueMouvementLaSocieteEtLeTotal()
        ' Three additions, a withdrawal, a price-only change, a deletion, one cancelled sale and
        ' one validated sale, so each of the six tables gets rows.
        Inscrire()
        AjouterProduit("Savon", "SAV01", "12", "150", "200")
        AjouterProduit("Riz", "RIZ01", "10", "100", "150")
        AjouterProduit("Sucre", "SUC01", "4", "50", "75")
        ModifierProduit("Savon", 2, "2", "150", "200")
        ModifierProduit("Riz", 0, "0", "110", "160")
        SupprimerLeProduit("Sucre")
        VendreLigne("Riz", "1")
        FenetrePrincipale.AnnulerVente.PerformClick()
        VendreLigne("Savon", "3")
        FenetrePrincipale.ValiderVente.PerformClick()

        Dim messages As List(Of String) = Nothing
        Dim texte = Imprimer(Now.Day, Now.Month, Now.Year, messages)
        Assert.Empty(messages)
        Assert.Contains("    Société : Boutique Lumière", texte)
        Dim d = Now.Day & "/" & Now.Month & "/" & Now.Year
        Dim entete = "Prix-vente Prix-achat Valeur- stock "
        ' Stock values are quantity times purchase price: 12×150=1800, 10×100=1000 and 4×50=200.
        ' After withdrawing 2, Savon is worth 10×150=1500, and Riz at its new price is
        ' 10×110=1100. The cancelled line shows only quantity and price, while the sale shows
        ' 3×200=600.
        Assert.Equal({entete & d & " Savon 12 200 150 1800 " & d & " Riz 10 150 100 1000 " & d & " Sucre 4 75 50 200",
                      entete & d & " Savon 2 200 150 1500",
                      entete & d & " Riz 0 160 110 1100",
                      entete & d & " Sucre 4 75 50 200",
                      "Valeur-stock " & d & " Riz 1 160",
                      "Prix-vente Montant-vente " & d & " Savon 3 200 600"}, Tableaux(texte))
        Assert.Contains("Somme totale des ventes : 600", texte)
        ' The profit is the sale amount less the purchase cost, 600−3×150=150. ChrW builds the
        ' accented letters.
        Assert.Contains("B" & ChrW(233) & "n" & ChrW(233) & "fice total fait : 150", texte)
    End Sub

    ''' <summary>A report that fails: its one message, and no exception, for nothing is opened.</summary>
    Private Function Echouer(dossierChoisi As String) As String
        FenetrePrincipale.FolderBrowserDialog1.SelectedPath = dossierChoisi
        Dim erreur As Exception = Nothing
        Dim messages = Boites.Cliquer(AddressOf FenetrePrincipale.BoutonRapport.PerformClick, erreur)
        ' A failed report shows its message and opens no file, so no Win32Exception comes back.
        Assert.Null(erreur)
        Return Assert.Single(messages)
    End Function

    <Fact>
    Public Sub RapportEnEchec_PrevientSansOuvrirEtNeFaussePasLeSuivant()
        Inscrire()
        AjouterProduit("Savon", "SAV01", "12", "150", "200")
        VendreLigne("Savon", "3")
        FenetrePrincipale.ValiderVente.PerformClick()
        FenetrePrincipale.JourText.Text = Now.Day
        FenetrePrincipale.Mois.Text = Now.Month
        FenetrePrincipale.Anne.Text = Now.Year
        Dim echec = Path.Combine(Dossier, "echec")

        ' A sale without its profit stops the report in the sales table; the next one counts afresh.
        Dim vend = FenetrePrincipale.MonDataSet3.Tables("vend")
        ' Nothing in the profit column stops the report while it writes the sales table.
        vend.Rows.Add("Savon", 1, 200, 200, Nothing, Now)
        Assert.StartsWith("Erreur sur le fichier Pdf.", Echouer(echec))
        ' Once the bad row is removed, the next report must total 600 again and not carry anything
        ' over from the failed run.
        vend.Rows.RemoveAt(vend.Rows.Count - 1)
        Dim messages As List(Of String) = Nothing
        Assert.Contains("Somme totale des ventes : 600", Imprimer(Now.Day, Now.Month, Now.Year, messages))

        ' A file that cannot be made, or a document left without a page, is reported and not opened.
        Assert.StartsWith("Erreur sur le fichier Pdf.", Echouer(Path.Combine(Dossier, "absent", "dossier")))
        ' With the company table empty, the document ends without a page.
        FenetrePrincipale.SavDat.Tables("societe").Clear()
        Assert.StartsWith("Erreur sur le fichier Pdf.", Echouer(echec))
    End Sub

    <Fact>
    Public Sub RapportDuMois_ApresRedemarrage_GardeLesAutresJoursDuMoisEtRefuseUnMoisEnLettres()
        Inscrire()
        AjouterProduit("Savon", "SAV01", "12", "150", "200")
        AjouterProduit("Riz", "RIZ01", "10", "100", "150")
        AjouterProduit("Sucre", "SUC01", "4", "50", "75")
        ' The date is another day of this month: day 1, or day 2 when today is the 1st.
        Dim autreJour = New Date(Now.Year, Now.Month, If(Now.Day = 1, 2, 1), 10, 0, 0)
        Dim carnet = Lire(FenetrePrincipale.Rapport)
        ' The dates are written in local XML form, so the restarted window reads them back as
        ' dates.
        carnet.Tables("ajout").Rows(1)("Date") = Xml.XmlConvert.ToString(autreJour, Xml.XmlDateTimeSerializationMode.Local)
        carnet.Tables("ajout").Rows(2)("Date") = Xml.XmlConvert.ToString(Now.AddMonths(-1), Xml.XmlDateTimeSerializationMode.Local)
        carnet.WriteXml(FenetrePrincipale.Rapport)
        Demarrer()

        Dim messages As List(Of String) = Nothing
        ' An empty day asks for the whole month.
        Dim ajouts = Tableaux(Imprimer("", Now.Month, Now.Year, messages))(0)
        Assert.Empty(messages)
        Assert.Contains(" Savon 12 ", ajouts)
        Assert.Contains(autreJour.Day & "/" & autreJour.Month & "/" & autreJour.Year & " Riz 10 ", ajouts)
        ' Sucre was moved to last month, so the month's report leaves it out.
        Assert.DoesNotContain("Sucre", ajouts)

        ' A month written in letters makes the report fail with the PDF error message.
        FenetrePrincipale.Mois.Text = "décembre"
        Assert.StartsWith("Erreur sur le fichier Pdf.", Echouer(Path.Combine(Dossier, "echec")))
    End Sub
End Class
