''' <summary>
''' Form that records one line of a sale: the user picks a product from the stock table, by name or
''' by a typed code, enters a quantity and unit price, and has the totals computed before
''' confirming. OkPrix_Click checks the input against what is left, fills the amount and profit
''' boxes, copies the product's stock figures into the form's fields and clears prixNonValide;
''' editing the quantity sets that flag again. Ok_Click accepts the line only while the flag is
''' clear, folds it into the product's vente row or adds one, appends it to the main form's list and
''' running total, then closes.
''' </summary>
Public Class Vendre
    ''' <summary>
    ''' True until OkPrix_Click has priced the current quantity; Ok_Click refuses the sale while it
    ''' is True.
    ''' </summary>
    Dim prixNonValide As Boolean = True
    ''' <summary>
    ''' These fields hold the chosen stock row's figures, copied by OkPrix_Click and read by
    ''' Ok_Click when it adds a new vente row.
    ''' </summary>
    Dim nbvend As Integer
    Dim montvend As Integer
    Dim benef As Integer
    Dim ptstoc As Integer
    Dim pnit As Integer
    Dim qte As Integer
    Dim pa As Integer
    ''' <summary>
    ''' The VB upper bound is Rows.Count, so there is one slot per stock row plus a last slot left
    ''' blank. The size is fixed when the form is built.
    ''' </summary>
    Dim table(Gestionnaire.MonDataSet.Tables("stock").Rows.Count) As String

    Private Sub FermerVendre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FermerVendre.Click
        Close()
    End Sub

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        If prixNonValide <> True Then

            Dim i As Integer
            Dim row As DataRow
            ' With stock Qte 10, a quantity of 3 gives NewQte 7; with purchase price 30 and
            ' ValeurduStock 300, newPtsToc is 300 - 90 = 210. These values are used only when no
            ' vente row exists for the product yet.
            Dim NewQte As Integer = qte - CInt(TextBox1.Text)
            Dim NNbVend As Integer = nbvend + CInt(TextBox1.Text)
            Dim newMont As Integer = montvend + CInt(TextBox3.Text)
            Dim newBen As Integer = benef + CInt(TextBox4.Text)
            Dim newPtsToc As Integer = ptstoc - (pa * CInt(TextBox1.Text))

            i = 0
            ' A product already sold earlier in this sale has a vente row, which is moved by the
            ' same amounts instead of starting again from the stock figures, so t0 keeps falling
            ' with each line; i counts the matches.
            For Each row In Gestionnaire.MonDataSet3.Tables("vente").Rows
                If (row.Item("nom") = ComboBox1.Text) Then
                    row.Item("t0") = row.Item("t0") - CInt(TextBox1.Text)
                    row.Item("t1") = row.Item("t1") + CInt(TextBox1.Text)
                    row.Item("t2") = row.Item("t2") + CInt(TextBox3.Text)
                    row.Item("t3") = row.Item("t3") + CInt(TextBox4.Text)
                    row.Item("t4") = row.Item("t4") - (pa * CInt(TextBox1.Text))
                    i = i + 1
                End If
            Next

            ' No match: a new row is added with its columns in the order nom, t0 to t4, the same
            ' meanings the loop above updates.
            If i = 0 Then
                Gestionnaire.MonDataSet3.Tables("vente").Rows.Add(ComboBox1.Text, NewQte, NNbVend, newMont, newBen, newPtsToc)
            End If

            Dim newth As New ListViewItem
            ' Lines are numbered from 1 by the list's current count.
            newth.Text = Gestionnaire.ListView1.Items.Count + 1
            newth.SubItems.Add(ComboBox1.Text)
            newth.SubItems.Add(CInt(TextBox1.Text))
            newth.SubItems.Add(CInt(TextBox2.Text))
            newth.SubItems.Add(CInt(TextBox3.Text))
            Gestionnaire.ListView1.Items.Add(newth)

            ' A running total still at zero is taken as the sale's first line, so the sale date is
            ' set now and later lines keep it; a line whose total is zero leaves the sum at zero,
            ' so the next line sets the date again.
            If (Gestionnaire.sommetot = 0) Then
                Gestionnaire.datvend = DateTime.Now
                Gestionnaire.dateVenteFixee = True
            End If
            Gestionnaire.sommetot += CInt(TextBox3.Text)
            Gestionnaire.TextBox2.Text = Gestionnaire.sommetot
            Gestionnaire.cont = True
            Close()
        Else
            MsgBox("Erreur! cliquez sur le bouton ok d'abord")
        End If
    End Sub

    Private Sub Vendre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Names go in ascending order; after the loop i equals Rows.Count, so the blank goes in
        ' the extra last slot and the list offers an empty choice.
        Dim i As Integer = 0
        Dim MyDataView As DataView
        MyDataView = New DataView(Gestionnaire.MonDataSet.Tables("stock"))
        MyDataView.Sort = "Produit ASC"

        For Each row As DataRowView In MyDataView
            table(i) = row("Produit")
            i = i + 1
        Next
        table(i) = ""
        ComboBox1.DataSource = table
        MyDataView.Dispose()
    End Sub

    Private Sub OkPrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkPrix.Click
        Try
            Dim proceed As Boolean = True

            ' And evaluates both sides. A quantity equal to what is left in stock is accepted.
            If (IsNumeric(TextBox1.Text) And IsNumeric(TextBox2.Text)) Then
                ' Zero or a negative quantity is refused, but the stock check below still runs and
                ' may show its own message.
                If (CInt(TextBox1.Text) <= 0) Then
                    MsgBox("La quantité vendue doit être supérieure à zéro.")
                    proceed = False
                End If

                For Each row As DataRow In Gestionnaire.MonDataSet.Tables("stock").Rows
                    If (row.Item("Produit") = ComboBox1.SelectedValue) Then
                        ' The stock row changes only when the sale is finished: after a first line of
                        ' this product, what is left is t0 of its vente row.
                        Dim reste As Integer = row.Item("Qte")
                        For Each rowVente As DataRow In Gestionnaire.MonDataSet3.Tables("vente").Rows
                            ' If several vente rows matched, the last one would set reste.
                            If (rowVente.Item("nom") = ComboBox1.SelectedValue) Then reste = rowVente.Item("t0")
                        Next
                        If (reste < CInt(TextBox1.Text)) Then
                            MsgBox("Ce Produit n'est n'est pas assez dans le stock pour cette vente.")
                            proceed = False
                        End If
                    End If
                Next
            Else
                MsgBox("Vous avez entré des lettres à la place des chiffres. Merci de revoir les champs.")
                proceed = False
            End If

            If (proceed) Then
                ' The flag is set first so the search loop runs, and it stays True if pricing does
                ' not finish.
                prixNonValide = True
                TextBox3.Text = ""
                TextBox4.Text = ""

                If Not ComboBox1.Text = "" And Not TextBox1.Text = "" And Not TextBox1.Text = " " And Not TextBox2.Text = "" And Not TextBox2.Text = " " Then
                    Dim l As Integer = 0
                    ' The loop ends only on a match; if no stock row matches, Rows(l) passes the
                    ' last row and the exception is handled by the Catch below.
                    While (prixNonValide = True)
                        If (Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("Produit") = ComboBox1.Text) Then
                            ' Quantity 3 at price 50 with purchase price 30 gives TextBox3 = 150
                            ' and TextBox4 = 150 - 90 = 60.
                            TextBox3.Text = CInt(TextBox1.Text) * CInt(TextBox2.Text)
                            TextBox4.Text = CInt(TextBox3.Text) - (Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("Prixdachatdelunite") * CInt(TextBox1.Text))
                            qte = Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("Qte")
                            nbvend = Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("Nombredejavendus")
                            montvend = Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("Montantdesventes")
                            benef = Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("Beneficefait")
                            ptstoc = Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("ValeurduStock")
                            pnit = Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("PrixdeVenteUnitaire")
                            pa = Gestionnaire.MonDataSet.Tables("stock").Rows(l).Item("Prixdachatdelunite")
                            prixNonValide = False
                        End If
                        l = l + 1
                    End While
                Else
                    MsgBox("Remplir les champs SVP!")
                End If
            End If
        Catch ex As Exception
            ' Any exception in the block, including a failed CInt, ends here with the same
            ' message, and prixNonValide keeps the value it had at the point of failure.
            MsgBox("Vous avez entré des lettres à la place des chiffres. Merci de revoir les champs.")
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim row As DataRow

        For Each row In Gestionnaire.MonDataSet.Tables("stock").Rows
            If (row.Item("Produit") = ComboBox1.SelectedValue) Then
                ' Out of stock: the selection and all boxes are cleared.
                If (row.Item("Qte") <= 0) Then
                    MsgBox("Ce Produit est fini dans le stock et ne peut être vendu.")
                    ComboBox1.Text = Nothing
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    TextBox3.Text = ""
                    TextBox4.Text = ""
                Else
                    ' The unit sale price is proposed in the price box and can still be edited
                    ' before OkPrix is pressed.
                    TextBox2.Text = row.Item("PrixdeVenteUnitaire")
                    TextBox1.Text = ""
                    TextBox3.Text = ""
                    TextBox4.Text = ""
                End If
            End If
        Next

        Dim i As Integer = 0
        If (Gestionnaire.MonDataSet3.Tables("vente").Rows.Count > 0) Then
            For Each rowVente As DataRow In Gestionnaire.MonDataSet3.Tables("vente").Rows
                If (rowVente.Item("nom") = ComboBox1.SelectedValue) Then
                    ' A vente row with t0 at zero or below means this sale has already used up
                    ' what was left, even though the stock row still shows a quantity.
                    If (rowVente.Item("t0") <= 0) Then
                        MsgBox("Le reste de ce produit vient d'être vendu.")
                        ComboBox1.Text = Nothing
                        TextBox1.Text = ""
                        TextBox2.Text = ""
                        TextBox3.Text = ""
                        TextBox4.Text = ""
                    End If
                End If
            Next
        End If

        ' The picture is looked up by product name under the gestdocs\images folder of
        ' Gestionnaire.mypath; with no file the box is emptied.
        If IO.File.Exists(Gestionnaire.mypath + "\gestdocs\images\" + ComboBox1.Text + ".png") Then
            Dim source As Image = Image.FromFile(Gestionnaire.mypath + "\gestdocs\images\" + ComboBox1.Text + ".png")
            PictureBox1.Image = source.GetThumbnailImage(PictureBox1.Width, PictureBox1.Height, Nothing, Nothing)
            ' Only the thumbnail is kept, so the picture file is not held open.
            source.Dispose()
        Else
            PictureBox1.Image = Nothing
        End If

    End Sub

    Private Sub CodeText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeText.TextChanged
        ' Empty or single-space text restores the full name list built in Load: in the Else branch
        ' table is the form field, while the table declared below belongs to this branch only.
        If Not CodeText.Text = "" And Not CodeText.Text = " " Then
            Dim i As Integer = 0
            Dim table(i) As String
            For Each row As DataRow In Gestionnaire.RechDat.Tables("cod").Rows
                ' Contains matches the typed text anywhere in the code, so "12" finds both "120"
                ' and "512".
                If row.Item("Code").Contains(CodeText.Text) Then
                    i = i + 1
                    ' The array grows by one for each match.
                    ReDim Preserve table(i - 1)
                    table(i - 1) = row.Item("Produit")
                End If
            Next
            If i > 0 Then
                ComboBox1.DataSource = table
                ComboBox1.SelectedItem = table(0)
            Else
                ' No match: a single blank entry is bound so the list shows nothing to pick.
                i = 1
                ReDim Preserve table(i - 1)
                table(i - 1) = ""
                ComboBox1.DataSource = table
            End If
        Else
            ComboBox1.DataSource = table
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Any change to the quantity makes the computed totals stale, so Ok refuses the sale until
        ' OkPrix prices it again.
        Me.prixNonValide = True
    End Sub

End Class
