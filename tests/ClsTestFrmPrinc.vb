' Démarrage et Fichier > Quitter, sous Xvfb
Public Class ClsTestFrmPrinc

    <Fact>
    Public Sub ChargementRemplitLesListesDImages()
        Using lForm As New FrmPrinc
            lForm.Show()

            Assert.Equal("Explorateur de fichiers REG", lForm.Text)
            ' Passing True searches nested containers, so the controls are found by name wherever
            ' they sit.
            Dim lTV As TreeView = DirectCast(lForm.Controls.Find("TV", True)(0), TreeView)
            Dim lLV As ListView = DirectCast(lForm.Controls.Find("LV", True)(0), ListView)
            ' The image keys are compared in the order they were added.
            Assert.Equal(New String() {"Root", "Close", "Open"}, lTV.ImageList.Images.Keys.Cast(Of String).ToArray)
            Assert.Equal(New String() {"Bin", "Str", "Err"}, lLV.SmallImageList.Images.Keys.Cast(Of String).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub QuitterFermeLaFenetre()
        ' There is no Using block because clicking Quitter is expected to close the shown form,
        ' and closing a form shown with Show disposes it.
        Dim lForm As New FrmPrinc
        lForm.Show()

        Dim lFichier As ToolStripMenuItem = DirectCast(lForm.MainMenuStrip.Items(0), ToolStripMenuItem)
        ' The match includes the & mnemonic marker, and PerformClick raises Click just as a user
        ' click would.
        lFichier.DropDownItems.Cast(Of ToolStripItem).First(Function(pItem) pItem.Text = "&Quitter").PerformClick()

        Assert.True(lForm.IsDisposed)
    End Sub

End Class
