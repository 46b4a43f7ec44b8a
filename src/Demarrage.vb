' Performs first-time setup for the application. On load it makes sure the working folders exist
' and empties the database, save, stock, client and report files. When Enregistrer is clicked with
' the correct activation code, it builds every table that Gestionnaire's data sets use, seeds most
' of them with a placeholder row, writes them to their files, writes the configuration file and
' then shows Gestionnaire. The closer flag ties the two forms together: it stays True until
' activation succeeds, and while it is True, closing this form also closes Gestionnaire.
Imports System.IO

Public Class Demarrage
    ''' <summary>
    ''' Read only by the FormClosed handler, and cleared only after a successful activation.
    ''' </summary>
    Dim closer As Boolean = True
    Private Sub Demarrage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If (closer = True) Then
            ' Closing this form without activating closes Gestionnaire too, so the main form is
            ' never left open without its tables.
            Gestionnaire.Close()
        End If
    End Sub

    Private Sub Demarrage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This folder is checked and created on its own, apart from the folders under
        ' Gestionnaire.mypath below.
        If (Not (Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\gererstion"))) Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\gererstion")
        End If
        If (Not (Directory.Exists(Gestionnaire.mypath & "\gestdocs"))) Then
            Directory.CreateDirectory(Gestionnaire.mypath & "\gestdocs")
        End If
        ' The images folder is created after gestdocs because it lives inside it.
        If (Not (Directory.Exists(Gestionnaire.mypath & "\gestdocs\images"))) Then
            Directory.CreateDirectory(Gestionnaire.mypath & "\gestdocs\images")
        End If
        ' WriteAllText with an empty string creates each file or truncates it, so every load of
        ' this form discards earlier contents. Each target directory must already exist, or the
        ' call throws.
        System.IO.File.WriteAllText(Gestionnaire.BDDFile, "")
        System.IO.File.WriteAllText(Gestionnaire.SavFile, "")
        System.IO.File.WriteAllText(Gestionnaire.SavStockFile, "")
        System.IO.File.WriteAllText(Gestionnaire.SavClientFile, "")
        System.IO.File.WriteAllText(Gestionnaire.Rapport, "")
    End Sub

    Private Sub Enregistrer_Click(sender As Object, e As EventArgs) Handles Enregistrer.Click
        ' Only an exact, case-sensitive match with the fixed activation string continues. Any
        ' other input shows the error box and changes nothing, so the user can correct the fields
        ' and click again.
        If (TextBox4.Text = "XW53P-18A5D-1S4A2-B8XWC") Then
            'enregistrement du premier carnet ; celui de la societe
            Gestionnaire.SavDat.Tables.Add("societe")
            ' The order of these nine columns must match the order of the values passed to
            ' Rows.Add below.
            Gestionnaire.SavDat.Tables("societe").Columns.Add("Nom", GetType(String))
            Gestionnaire.SavDat.Tables("societe").Columns.Add("Type", GetType(String))
            Gestionnaire.SavDat.Tables("societe").Columns.Add("Activite", GetType(String))
            Gestionnaire.SavDat.Tables("societe").Columns.Add("Contact", GetType(String))
            Gestionnaire.SavDat.Tables("societe").Columns.Add("Adresse", GetType(String))
            Gestionnaire.SavDat.Tables("societe").Columns.Add("Mail", GetType(String))
            Gestionnaire.SavDat.Tables("societe").Columns.Add("SiteWeb", GetType(String))
            Gestionnaire.SavDat.Tables("societe").Columns.Add("Date", GetType(DateTime))
            Gestionnaire.SavDat.Tables("societe").Columns.Add("CodeAdmin", GetType(String))
            Dim datedebut As DateTime = DateTime.Now()
            ' TextBox4 holds the activation code and is not stored. TextBox9 fills CodeAdmin, and
            ' the Date column gets the moment of activation.
            Gestionnaire.SavDat.Tables("societe").Rows.Add(TextBox1.Text,
                                                                TextBox2.Text,
                                                                TextBox3.Text,
                                                                TextBox5.Text, TextBox6.Text, TextBox7.Text,
                                                                TextBox8.Text, datedebut, TextBox9.Text)
            ' The company table is written out here, before SavDat is disposed at the end of this
            ' handler.
            Gestionnaire.SavDat.WriteXml(Gestionnaire.SavFile)
            ' Overwrites PATHFICHIER with a fixed licence sentence.
            System.IO.File.WriteAllText(Gestionnaire.PATHFICHIER, " Oui nous avons la Licence pour le programme mon Gestionnaire : version que nous utilisons. ")
            Gestionnaire.MonDataSet.Tables.Add("stock")
            Gestionnaire.MonDataSet.Tables("stock").Columns.Add("Produit", GetType(String))
            ' Quantities and every money column are Integer, so amounts with decimals cannot be
            ' stored in the stock table.
            Gestionnaire.MonDataSet.Tables("stock").Columns.Add("Qte", GetType(Integer))
            Gestionnaire.MonDataSet.Tables("stock").Columns.Add("PrixdeVenteUnitaire", GetType(Integer))
            Gestionnaire.MonDataSet.Tables("stock").Columns.Add("ValeurduStock", GetType(Integer))
            Gestionnaire.MonDataSet.Tables("stock").Columns.Add("Nombredejavendus", GetType(Integer))
            Gestionnaire.MonDataSet.Tables("stock").Columns.Add("Montantdesventes", GetType(Integer))
            Gestionnaire.MonDataSet.Tables("stock").Columns.Add("Prixdachatdelunite", GetType(Integer))
            Gestionnaire.MonDataSet.Tables("stock").Columns.Add("Beneficefait", GetType(Integer))


            Gestionnaire.MonDataSet2.Tables.Add("clients")
            Gestionnaire.MonDataSet2.Tables("clients").Columns.Add("Nom", GetType(String))
            Gestionnaire.MonDataSet2.Tables("clients").Columns.Add("Prenoms", GetType(String))
            Gestionnaire.MonDataSet2.Tables("clients").Columns.Add("Contact", GetType(String))
            Gestionnaire.MonDataSet2.Tables("clients").Columns.Add("Adresse", GetType(String))


            ' WriteXml without a schema writes only rows, so a table with no rows would leave no
            ' trace in its file. Each saved table gets one blank or zero row so the table and its
            ' columns come back when the file is read again.
            Gestionnaire.MonDataSet.Tables("stock").Rows.Add(" ", 0, 0, 0, 0, 0, 0, 0)
            Gestionnaire.MonDataSet2.Tables("clients").Rows.Add(" ", " ", " ", " ")

            ' The grids are bound to the live tables, so edits made in them change these same
            ' DataTable objects.
            Gestionnaire.StockView.DataSource = Gestionnaire.MonDataSet.Tables("stock")
            Gestionnaire.ClientsView.DataSource = Gestionnaire.MonDataSet2.Tables("clients")
            '------------ bloc de creation de la table des vues
            ' ------- pour l'ajout 
            With Gestionnaire.ListView1
                ' These are only column headers; no items are added to the list view here.
                .Columns.Add("No")
                .Columns.Add("DESIGNATION")
                .Columns.Add("QTE")
                .Columns.Add("P.UNIT")
                .Columns.Add("P.TOT")

            End With
            ' ----------- bloc de creation des table pour recueillir les donnees D
            Gestionnaire.MonDataSet3.Tables.Add("ajout")
            With Gestionnaire.MonDataSet3.Tables("ajout")
                .Columns.Add("Produit", GetType(String))
                .Columns.Add("Qte", GetType(Integer))
                .Columns.Add("Mode", GetType(String))
                .Columns.Add("Prix", GetType(Integer))
                .Columns.Add("PV", GetType(Integer))
                .Columns.Add("Total", GetType(Integer))
                .Columns.Add("Date", GetType(DateTime))
            End With
            '----------------------------------- second bloc de creation de tavle
            Gestionnaire.MonDataSet3.Tables.Add("vend")
            With Gestionnaire.MonDataSet3.Tables("vend")
                .Columns.Add("Produit", GetType(String))
                .Columns.Add("Qte", GetType(Integer))
                .Columns.Add("Prix", GetType(Integer))
                .Columns.Add("Total", GetType(Integer))
                .Columns.Add("Benef", GetType(Integer))
                .Columns.Add("Date", GetType(DateTime))

            End With
            Gestionnaire.MonDataSet3.Tables.Add("vente")
            With Gestionnaire.MonDataSet3.Tables("vente")
                .Columns.Add("nom", GetType(String))
                .Columns.Add("t0", GetType(Integer))
                .Columns.Add("t1", GetType(Integer))
                .Columns.Add("t2", GetType(Integer))
                .Columns.Add("t3", GetType(Integer))
                .Columns.Add("t4", GetType(Integer))
            End With
            Gestionnaire.RechDat.Tables.Add("cod")
            Gestionnaire.RechDat.Tables("cod").Columns.Add("Produit", GetType(String))
            Gestionnaire.RechDat.Tables("cod").Columns.Add("Code", GetType(String))
            Gestionnaire.RechDat.Tables("cod").Rows.Add(" ", " ")
            Gestionnaire.RechDat.Tables.Add("commande")
            Gestionnaire.RechDat.Tables("commande").Columns.Add("Date", GetType(DateTime))
            Gestionnaire.RechDat.Tables("commande").Columns.Add("Nomcli", GetType(String))
            Gestionnaire.RechDat.Tables("commande").Columns.Add("Total", GetType(Integer))
            Gestionnaire.RechDat.Tables("commande").Rows.Add(DateTime.Now(), " ", 0)

            ' These placeholder rows are added before MonDataSet3 is written, so all three report
            ' tables appear in the report file.
            Gestionnaire.MonDataSet3.Tables("ajout").Rows.Add(" ", 0, " ", 0, 0, 0, DateTime.Now)
            Gestionnaire.MonDataSet3.Tables("vend").Rows.Add(" ", 0, 0, 0, 0, DateTime.Now)
            Gestionnaire.MonDataSet3.Tables("vente").Rows.Add(" ", 0, 0, 0, 0, 0)

            ' The four data sets are saved to their own files. RechDat is written before rech and
            ' rech2 are added, so those two search tables exist only in memory.
            Gestionnaire.MonDataSet.WriteXml(Gestionnaire.SavStockFile) 'le fichier de sauvegarde
            Gestionnaire.MonDataSet2.WriteXml(Gestionnaire.SavClientFile)
            Gestionnaire.MonDataSet3.WriteXml(Gestionnaire.Rapport)
            Gestionnaire.RechDat.WriteXml(Gestionnaire.BDDFile)
            Gestionnaire.RechDat.Tables.Add("rech")
            Gestionnaire.RechDat.Tables("rech").Columns.Add("Nom", GetType(String))
            Gestionnaire.RechDat.Tables("rech").Columns.Add("Prenoms", GetType(String))
            Gestionnaire.RechDat.Tables("rech").Columns.Add("Contact", GetType(String))
            Gestionnaire.RechDat.Tables("rech").Columns.Add("Adresse", GetType(String))
            ' Search results for clients are shown through ResultatText2, and the product table
            ' rech2 below is shown through ResultatText.
            Gestionnaire.ResultatText2.DataSource = Gestionnaire.RechDat.Tables("rech")
            Gestionnaire.RechDat.Tables.Add("rech2")
            Gestionnaire.RechDat.Tables("rech2").Columns.Add("Produit", GetType(String))
            Gestionnaire.RechDat.Tables("rech2").Columns.Add("Qte", GetType(Integer))
            Gestionnaire.RechDat.Tables("rech2").Columns.Add("Prix de Vente", GetType(Integer))
            Gestionnaire.ResultatText.DataSource = Gestionnaire.RechDat.Tables("rech2")
            ' par needs indices 0 to 6. The seven strings form an INI-style file: a comment line,
            ' a section header and five entries of three zeros separated by equals signs.
            Gestionnaire.par(0) = ";Fichier de configuration du Parametre"
            Gestionnaire.par(1) = "[configuration]"
            Gestionnaire.par(2) = "0=0=0"
            Gestionnaire.par(3) = "0=0=0"
            Gestionnaire.par(4) = "0=0=0"
            Gestionnaire.par(5) = "0=0=0"
            Gestionnaire.par(6) = "0=0=0"
            ' WriteAllLines overwrites the configuration file with exactly these seven lines.
            System.IO.File.WriteAllLines(Gestionnaire.config, Gestionnaire.par)
            ' SavDat is disposed only after it has been written above.
            Gestionnaire.SavDat.Dispose()
            Gestionnaire.lire = False
            ' closer must be cleared before Me.Close, because the FormClosed handler checks it. If
            ' it were still True, closing this form would also close the Gestionnaire form that
            ' was just made visible.
            closer = False
            Gestionnaire.enregistrement = False
            ' Gestionnaire is shown first so the application still has an open form when this one
            ' closes.
            Gestionnaire.Visible = True
            Me.Close()
        Else : MsgBox("Erreur du code d'activation ou des données entrées ! Veuillez bien vouloir recommencer.")
        End If
    End Sub
End Class
