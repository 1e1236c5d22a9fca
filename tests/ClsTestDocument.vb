' Ouverture d'un fichier REG et affichage des valeurs d'une clé
Public Class ClsTestDocument

    <Fact>
    Public Sub OuvertureConstruitLArbreDesCles()
        ' The file is written as UTF-16 and deleted right after construction, so the test expects
        ' ClsDocument to have read all of its content by the time the constructor returns.
        Dim lFichier As String = IO.Path.GetTempFileName()
        ' En-tête, deux clés racines, un chemin imbriqué, un chemin répété et une valeur sur deux lignes
        IO.File.WriteAllText(lFichier, String.Join(vbCrLf, New String() {
            "Windows Registry Editor Version 5.00", "",
            "[HKEY_CURRENT_USER\Software\Demo]", """Nom""=""Valeur""", "",
            "[HKEY_CURRENT_USER\Software\Demo\Sous]", """Long""=hex:01,02,03,\", "  04,05", "",
            "[HKEY_LOCAL_MACHINE\SOFTWARE]", "@=""racine""", "",
            "[HKEY_CURRENT_USER\Software\Demo]", """Autre""=dword:00000001", ""}), Text.Encoding.Unicode)

        Dim lDocument As New ClsDocument(lFichier)
        IO.File.Delete(lFichier)

        ' HKEY_CURRENT_USER heads three sections but only two roots are expected, so sections that
        ' share a path prefix must merge into one key tree.
        Assert.Equal(New String() {"HKEY_CURRENT_USER", "HKEY_LOCAL_MACHINE"}, lDocument.Select(Function(pKey) pKey.Name).ToArray)
        ' The index chain goes HKEY_CURRENT_USER, then Software, then Demo.
        Dim lDemo As ClsKey = lDocument(0)(0)(0)
        Assert.Equal("Demo", lDemo.Name)
        ' The second [..\Demo] section adds "Autre" after "Nom" in the existing key instead of
        ' creating another Demo.
        Assert.Equal(New String() {"Nom", "Autre"}, lDemo.Values.Select(Function(pValue) pValue.Name).ToArray)
        Assert.Equal("Sous", lDemo(0).Name)
        ' A trailing backslash carries the hex data onto the next indented line, so 01,02,03 and
        ' 04,05 join into five uppercase byte pairs separated by spaces.
        Assert.Equal("01 02 03 04 05", lDemo(0).Values(0).ValueText)
        Assert.Equal("racine", lDocument(1)(0).Values(0).ValueText)
    End Sub

    ''' <summary>
    ''' dword 00000102 is shown as hex plus decimal 258, and the hex(7) UTF-16 strings "ab" and "c"
    ''' come out joined by a space.
    ''' </summary>
    <Theory>
    <InlineData("""Nom""=""Valeur""", "Nom", "REG_SZ", "Valeur")>
    <InlineData("@=""défaut""", "", "REG_SZ", "défaut")>
    <InlineData("""C:\\Temp\\""=""dossier""", "C:\\Temp\\", "REG_SZ", "dossier")>
    <InlineData("""D""=dword:00000102", "D", "REG_DWORD", "0x00000102 (258)")>
    <InlineData("""B""=hex:01,0a,ff", "B", "REG_BINARY", "01 0A FF")>
    <InlineData("""E""=hex(2):25,00,41,00,25,00", "E", "REG_EXPAND_SZ", "%A%")>
    <InlineData("""M""=hex(7):61,00,62,00,00,00,63,00,00,00,00,00", "M", "REG_MULTI_SZ", "ab c")>
    <InlineData("""N""=hex(4):01,02", "N", "REG_NONE", "01 02")>
    Public Sub ValeurSelonSonType(pLigne As String, pNom As String, pType As String, pTexte As String)
        Dim lValue As New ClsValue(pLigne)

        Assert.Equal(pNom, lValue.Name)
        Assert.Equal(pType, lValue.ValueType.ToString)
        Assert.Equal(pTexte, lValue.ValueText)
    End Sub

    <Fact>
    Public Sub ValeurIllisibleIgnoreeOuInconnue()
        Dim lValues As New ClsListValues

        ' The test expects "dword:12", which has fewer than eight digits, to be dropped, and an
        ' unknown type to be kept as REG_NONE with an empty Value.
        lValues.Add(New String() {"""Casse""=dword:12", """Bon""=""ok""", """Inconnu""=inconnu!"})

        Assert.Equal(New String() {"Bon", "Inconnu"}, lValues.Select(Function(pValue) pValue.Name).ToArray)
        Assert.Equal(ClsValue.EValueType.REG_NONE, lValues(1).ValueType)
        Assert.Empty(lValues(1).Value)
    End Sub

End Class
