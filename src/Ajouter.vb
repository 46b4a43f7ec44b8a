Public Class Ajouter
    ''' <summary>
    ''' Set to True when the typed name is already in the stock table, and set back to False only
    ''' after the duplicate message, so the next click checks again.
    ''' </summary>
    Dim existe As Boolean = False

    Private Sub Valider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Valider.Click
        '' condition

        If ProdText.Text <> "" And ProdText.Text <> " " Then
            ''construction de la boucle de vérification

            For Each row1 As DataRow In Gestionnaire.MonDataSet.Tables("stock").Rows
                ' Exact text match on the Produit column. The loop does not stop at the first hit,
                ' so every row is compared.
                If row1("Produit") = ProdText.Text Then
                    existe = True
                End If
            Next
            If existe = False Then
                ''condition

                If IsNumeric(QteText.Text) = True And IsNumeric(PUniteText.Text) = True And IsNumeric(PrixAchatText.Text) = True Then

                    ''declaration des variable

                    If Gestionnaire.MonDataSet.Tables("stock").Rows(0)("Produit") = " " Then
                        ' A first row whose Produit is a single space marks an otherwise empty
                        ' table, so it is cleared before the first real product is added.
                        Gestionnaire.MonDataSet.Tables("stock").Clear()
                    End If

                    Dim total As Integer
                    ' Stock value is the quantity times the purchase price, for example 4 × 15 =
                    ' 60.
                    total = CInt(QteText.Text) * CInt(PrixAchatText.Text)


                    '' ecriture du produit dans la table

                    Gestionnaire.MonDataSet.Tables("stock").Rows.Add(ProdText.Text, CInt(QteText.Text), CInt(PUniteText.Text), total, 0, 0, CInt(PrixAchatText.Text), 0)
                    ' Pairs the product name with the entered code in the "cod" table, which is
                    ' saved on its own to BDDFile.
                    Gestionnaire.RechDat.Tables("cod").Rows.Add(ProdText.Text, CodeText.Text)

                    Gestionnaire.RechDat.WriteXml(Gestionnaire.BDDFile)

                    ' Same single-space placeholder rule as the stock table, here for the
                    ' additions log.
                    If Gestionnaire.MonDataSet3.Tables("ajout").Rows(0)("Produit") = " " Then
                        Gestionnaire.MonDataSet3.Tables("ajout").Clear()
                    End If
                    ' Logs this entry as an "Ajout" with the same quantity, prices, total and the
                    ' current time.
                    Gestionnaire.MonDataSet3.Tables("ajout").Rows.Add(ProdText.Text, CInt(QteText.Text), "Ajout", CInt(PrixAchatText.Text), CInt(PUniteText.Text), total, Date.Now)

                    ' Rebinds the main grid so the new row shows at once.
                    Gestionnaire.StockView.DataSource = Gestionnaire.MonDataSet.Tables("stock")

                    ' The stock and the log are each written to their own file only after both
                    ' rows are in place.
                    Gestionnaire.MonDataSet.WriteXml(Gestionnaire.SavStockFile)
                    Gestionnaire.MonDataSet3.WriteXml(Gestionnaire.Rapport)

                    ' The form closes only after a successful add. For non-numeric input it stays
                    ' open for correction.
                    Me.Close()


                Else
                    MsgBox("Vous avez entré des lettres à la place des chiffres. Merci de recommencer.")

                End If


            Else
                MsgBox("ce produit existe dejà")
                existe = False
            End If
        Else
            MsgBox("Erreur de saisie")

            ' An empty or single-space name closes the form without saving.
            Me.Close()
        End If
    End Sub

    Private Sub Ajouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loads a default picture by relative path, so it depends on the current working
        ' directory.
        Dim vide As Image = System.Drawing.Image.FromFile("Sanstitre.png")
        PictureBox1.Image = vide.GetThumbnailImage(PictureBox1.Width, PictureBox1.Height, Nothing, IntPtr.Zero)
        vide.Dispose()

    End Sub

    Private Sub ChoixImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoixImage.Click
        If ProdText.Text <> "" And ProdText.Text <> " " Then
            Dim miniature As Image

            ' A cancelled dialog still holds the last file chosen: nothing is taken then.
            Dim choix As DialogResult = Gestionnaire.OpenFileDialog1.ShowDialog()
            Dim ImgPath As String = Gestionnaire.OpenFileDialog1.FileName

            ' Acts only on a confirmed choice of an existing file.
            If choix = DialogResult.OK And System.IO.File.Exists(ImgPath) Then

                Try
                    Dim source As Image = System.Drawing.Image.FromFile(ImgPath)
                    miniature = source.GetThumbnailImage(PictureBox1.Width, PictureBox1.Height, Nothing, IntPtr.Zero)
                    ' Only the thumbnail is kept, so the chosen file is not held open.
                    source.Dispose()
                    PictureBox1.Image = miniature

                    ' The old picture is deleted first because File.Copy without overwrite fails
                    ' when the target exists.
                    If System.IO.File.Exists(Gestionnaire.mypath + "\gestdocs\images\" + ProdText.Text + ".png") Then
                        System.IO.File.Delete(Gestionnaire.mypath + "\gestdocs\images\" + ProdText.Text + ".png")
                        System.IO.File.Copy(ImgPath, Gestionnaire.mypath + "\gestdocs\images\" + ProdText.Text + ".png")
                    Else
                        System.IO.File.Copy(ImgPath, Gestionnaire.mypath + "\gestdocs\images\" + ProdText.Text + ".png")
                    End If

                Catch ex As Exception
                    ' Any failure while loading or copying the picture shows this message.
                    MsgBox("Erreur de format de fichier")
                End Try

            End If

        Else
            MsgBox("écrivez le nom du produit d'abord")
        End If
    End Sub

End Class
