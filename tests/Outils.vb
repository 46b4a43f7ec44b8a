Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own data folder (LocalApplicationData follows XDG_DATA_HOME under Mono) and
''' fresh default forms; the forms are closed and the folder removed after the test.
''' </summary>
Public MustInherit Class TestSurDonnees
    Implements IDisposable

    Protected Const CodeActivation As String = "XW53P-18A5D-1S4A2-B8XWC"
    Protected ReadOnly Dossier As String = Path.Combine(Path.GetTempPath(), "mg-" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        Directory.CreateDirectory(Dossier)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Dossier, "donnees"))
        FermerTout()
    End Sub

    ''' <summary>Closes every form and drops the default instances, as when the program ends.</summary>
    Protected Shared Sub FermerTout()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Mon_Gestionnaire.My.MyProject.Forms.Gestionnaire = Nothing
        Mon_Gestionnaire.My.MyProject.Forms.Demarrage = Nothing
        Application.DoEvents()
    End Sub

    ''' <summary>The program's default instances, as its own files name them.</summary>
    Protected Shared ReadOnly Property FenetrePrincipale As Gestionnaire
        Get
            Return Mon_Gestionnaire.My.MyProject.Forms.Gestionnaire
        End Get
    End Property

    Protected Shared ReadOnly Property FenetreDemarrage As Demarrage
        Get
            Return Mon_Gestionnaire.My.MyProject.Forms.Demarrage
        End Get
    End Property

    ''' <summary>Starts the program: a new main window is shown.</summary>
    Protected Shared Sub Demarrer()
        FermerTout()
        FenetrePrincipale.Show()
        Attendre()
    End Sub

    Protected Shared Sub Attendre()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>First run: the company is registered through Demarrage.</summary>
    Protected Shared Sub Inscrire()
        Demarrer()
        Remplir(FenetreDemarrage, CodeActivation)
        FenetreDemarrage.Enregistrer.PerformClick()
        Attendre()
    End Sub

    Protected Shared Sub Remplir(f As Demarrage, code As String)
        f.TextBox1.Text = "Boutique Lumière"
        f.TextBox2.Text = "SARL"
        f.TextBox3.Text = "Commerce"
        f.TextBox5.Text = "0022997000000"
        f.TextBox6.Text = "Cotonou"
        f.TextBox7.Text = "contact@lumiere.bj"
        f.TextBox4.Text = code
        f.TextBox9.Text = "admin"
    End Sub

    ''' <summary>Adds a product through the main window's button and Ajouter.</summary>
    Protected Shared Function AjouterProduit(nom As String, code As String, qte As String, achat As String, vente As String) As List(Of String)
        FenetrePrincipale.BoutonAjouter.PerformClick()
        Dim ajout = Ouverte(Of Ajouter)()
        ajout.ProdText.Text = nom
        ajout.CodeText.Text = code
        ajout.QteText.Text = qte
        ajout.PrixAchatText.Text = achat
        ajout.PUniteText.Text = vente
        Dim messages = Boites.Cliquer(ajout.Valider)
        ajout.Dispose()
        Return messages
    End Function

    ''' <summary>Modifier with a direction (1 add, 2 withdraw, 0 none), a quantity and the two prices.</summary>
    Protected Shared Function ModifierProduit(produit As String, sens As Integer, qte As String, achat As String, vente As String) As List(Of String)
        FenetrePrincipale.BoutonModifier.PerformClick()
        Dim modif = Ouverte(Of Modifier)()
        modif.ProdText.SelectedItem = produit
        If sens = 1 Then modif.RadioButton1.Checked = True
        If sens = 2 Then modif.RadioButton2.Checked = True
        modif.QteText.Text = qte
        modif.PrixAchatText.Text = achat
        modif.PUniteText.Text = vente
        Dim messages = Boites.Cliquer(modif.Valider)
        modif.Dispose()
        Return messages
    End Function

    ''' <summary>Deletes a product through the main window's button and SupprimerProduit.</summary>
    Protected Shared Function SupprimerLeProduit(produit As String) As List(Of String)
        FenetrePrincipale.BoutonSupprimer.PerformClick()
        Dim suppression = Ouverte(Of SupprimerProduit)()
        suppression.TextBox1.SelectedItem = produit
        Return Boites.Cliquer(suppression.Button1)
    End Function

    ''' <summary>Registers a client through the main window's button and NouveauClient.</summary>
    Protected Shared Function NouveauClientSaisi(nom As String, prenoms As String, contact As String, adresse As String) As List(Of String)
        FenetrePrincipale.BoutonClient.PerformClick()
        Dim fiche = Ouverte(Of NouveauClient)()
        fiche.NomText.Text = nom
        fiche.PrenomsText.Text = prenoms
        fiche.ContactText.Text = contact
        fiche.AdresseText.Text = adresse
        Dim messages = Boites.Cliquer(fiche.Valider)
        fiche.Dispose()
        Return messages
    End Function

    ''' <summary>Sells a line through the main window's button and Vendre: product, quantity, ok, Valider.</summary>
    Protected Shared Function VendreLigne(produit As String, qte As String) As List(Of String)
        FenetrePrincipale.BoutonVendre.PerformClick()
        Dim vente = Ouverte(Of Vendre)()
        Dim messages = Boites.Cliquer(Sub() vente.ComboBox1.SelectedItem = produit)
        vente.TextBox1.Text = qte
        messages.AddRange(Boites.Cliquer(vente.OkPrix))
        messages.AddRange(Boites.Cliquer(vente.Ok))
        vente.Dispose()
        Return messages
    End Function

    ''' <summary>The one open form of a type, as a button of the main window opened it.</summary>
    Protected Shared Function Ouverte(Of T As Form)() As T
        Attendre()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>A saved data file, as the program named it.</summary>
    Protected Shared Function Lire(fichier As String) As DataSet
        Dim carnet As New DataSet
        Using flux As New FileStream(fichier, FileMode.Open, FileAccess.Read)
            carnet.ReadXml(flux)
        End Using
        Return carnet
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        FermerTout()
        Directory.Delete(Dossier, True)
    End Sub
End Class

''' <summary>
''' Clicks a button and answers the modal boxes that the click opens, as a user would: a message
''' box is noted and closed; a folder or file dialog is accepted with the path preset on it, or
''' cancelled when asked.
''' </summary>
Public Class Boites
    Private WithEvents Minuteur As New Timer With {.Interval = 50}
    Private ReadOnly Messages As New List(Of String)
    Private ReadOnly Dialogues As New HashSet(Of Form)
    Private Reponses As String() = {"Open", "OK"}

    Public Shared Function Cliquer(bouton As Button) As List(Of String)
        Return Cliquer(AddressOf bouton.PerformClick)
    End Function

    Public Shared Function Cliquer(action As Action, Optional annuler As Boolean = False) As List(Of String)
        Dim erreur As Exception = Nothing
        Dim messages = Cliquer(action, erreur, annuler)
        If erreur IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erreur).Throw()
        Return messages
    End Function

    ''' <summary>The same for a click that ends in an exception, handed back with the boxes seen before it.</summary>
    Public Shared Function Cliquer(action As Action, ByRef erreur As Exception, Optional annuler As Boolean = False) As List(Of String)
        Dim b As New Boites
        If annuler Then b.Reponses = {"Cancel"}
        b.Minuteur.Start()
        Try
            action()
            Application.DoEvents()
        Catch ex As Exception
            erreur = ex
        Finally
            b.Minuteur.Stop()
        End Try
        Return b.Messages
    End Function

    Private Sub Minuteur_Tick(sender As Object, e As EventArgs) Handles Minuteur.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" AndAlso Dialogues.Add(f) Then
                ' The dialog fills its lists on another thread: it is answered once that is done.
                Dim accepter = Tous(f).OfType(Of Button)().First(Function(c) Reponses.Contains(c.Text))
                Dim attente As New Timer With {.Interval = 500}
                AddHandler attente.Tick, Sub()
                                             attente.Dispose()
                                             accepter.PerformClick()
                                         End Sub
                attente.Start()
            End If
        Next
    End Sub

    Private Shared Iterator Function Tous(c As Control) As IEnumerable(Of Control)
        For Each enfant As Control In c.Controls
            Yield enfant
            For Each petit In Tous(enfant)
                Yield petit
            Next
        Next
    End Function
End Class
