' Parses one value line into a name, a registry-style type and raw bytes, and renders those bytes
' back as text. The constructor first splits off the name, either the default marker @ or a quoted
' name, then picks the type from the data prefix and converts the data to bytes. ValueText
' reverses this per type. The constructor has no handler, so a malformed line's exception reaches
' the caller.
Imports LanvoZo.NHLog

Friend NotInheritable Class ClsValue

    Public Enum EValueType As Integer
        REG_NONE
        REG_SZ
        REG_BINARY
        REG_DWORD
        REG_MULTI_SZ
        REG_EXPAND_SZ
        ' LES AUTRES.....
    End Enum
    Private mValueType As EValueType
    Private mName As String
    Private mValue() As Byte

    Public Sub New(ByVal pStr As String)
        ' Nom de la clé
        Dim lName As String = ""
        ' Données de la valeur
        Dim lData As String = ""
        ' Skipping the two characters "@=" turns @="x" into the data "x" with its quotes kept.
        If pStr.Substring(0, 1) = "@" Then
            ' Chaine par défaut
            mName = ""
            lData = pStr.Substring(2)
        Else
            For lIdx As Integer = 1 To pStr.Length - 1
                ' A quote after an odd run of backslashes is part of the name; only the first
                ' unescaped quote closes it.
                If pStr.Substring(lIdx, 1) = ControlChars.Quote Then
                    '(34 = ")
                    If (lName.Length - lName.TrimEnd("\"c).Length) Mod 2 = 1 Then
                        '(92 = \)
                        ' Caractère accentué, il est déjà ajouté
                    Else
                        ' Marque de fin de la clé
                        pStr = pStr.Substring(lName.Length + 3).TrimStart(" "c).TrimStart("="c).TrimStart(" "c)
                        Exit For
                    End If
                End If

                ' The name keeps escapes as written, so "a\"b" yields the name a\"b, not a"b.
                lName &= pStr.Substring(lIdx, 1)
            Next

            mName = lName
            ' At the closing quote, pStr was cut past the opening quote, the name, the closing
            ' quote and one more character, normally =. For "Path"="C:\\x" the name has length 4,
            ' and Substring(7) leaves "C:\\x" with its quotes.
            lData = pStr
        End If

        ' Valeur de la clé
        Dim lCollecHex As New List(Of String)
        ' Prefixes are tested in order, and the bare "hex" test must stay after the "hex:",
        ' "hex(2):" and "hex(7):" tests because it matches them all. Each Substring throws when
        ' the data is shorter than its prefix.
        If lData.Substring(0, 1) = ControlChars.Quote Then
            ' REG_SZ
            mValueType = EValueType.REG_SZ
            ' Only the first and last characters are stripped, so escapes such as \\ stay in the
            ' stored UTF-8 bytes.
            mValue = New System.Text.UTF8Encoding().GetBytes(lData.Substring(1, lData.Length - 2))

        ElseIf lData.Substring(0, 4) = "hex:" Then
            ' REG_BINARY
            mValueType = EValueType.REG_BINARY
            lCollecHex.Clear()
            ' Spaces, backslashes and the CRLFs joined in by the document all become commas, and
            ' empty tokens are skipped: "01,ab,\" + CRLF + "  ff" gives bytes 1, 171, 255.
            lData = lData.Substring(4).Replace(" ", ",").Replace("\", ",").Replace(vbCrLf, ",")
            lCollecHex.AddRange(lData.Split(","c))

            Dim lCollec As New List(Of Byte)
            For lIdx As Integer = 0 To lCollecHex.Count - 1
                If lCollecHex(lIdx).Length > 0 Then
                    ' Val reads each token as hex, and CByte throws on a result above 255, such as
                    ' a three-digit token.
                    lCollec.Add(CByte(Val("&h" & lCollecHex(lIdx))))
                End If
            Next

            mValue = lCollec.ToArray

        ElseIf lData.Substring(0, 7) = "hex(2):" Then
            ' REG_EXPAND_SZ
            mValueType = EValueType.REG_EXPAND_SZ
            lCollecHex.Clear()
            lData = lData.Substring(7).Replace(" ", ",").Replace("\", ",").Replace(vbCrLf, ",")
            lCollecHex.AddRange(lData.Split(","c))

            Dim lCollec As New List(Of Byte)
            For lIdx As Integer = 0 To lCollecHex.Count - 1
                If lCollecHex(lIdx).Length > 0 Then
                    lCollec.Add(CByte(Val("&h" & lCollecHex(lIdx))))
                End If
            Next

            mValue = lCollec.ToArray

        ElseIf lData.Substring(0, 7) = "hex(7):" Then
            ' REG_MULTI_SZ
            mValueType = EValueType.REG_MULTI_SZ
            lCollecHex.Clear()
            lData = lData.Substring(7).Replace(" ", ",").Replace("\", ",").Replace(vbCrLf, ",")
            lCollecHex.AddRange(lData.Split(","c))

            Dim lCollec As New List(Of Byte)
            For lIdx As Integer = 0 To lCollecHex.Count - 1
                If lCollecHex(lIdx).Length > 0 Then
                    lCollec.Add(CByte(Val("&h" & lCollecHex(lIdx))))
                End If
            Next

            mValue = lCollec.ToArray

        ElseIf lData.Substring(0, 3) = "hex" Then
            ' REG_NONE
            mValueType = EValueType.REG_NONE
            lCollecHex.Clear()
            ' Any other hex(n): form becomes REG_NONE, using everything after the first colon:
            ' "hex(4):01,02" gives bytes 1, 2.
            lData = lData.Substring(lData.IndexOf(":"c) + 1).Replace(" ", ",").Replace("\", ",").Replace(vbCrLf, ",")
            lCollecHex.AddRange(lData.Split(","c))

            Dim lCollec As New List(Of Byte)
            For lIdx As Integer = 0 To lCollecHex.Count - 1
                If lCollecHex(lIdx).Length > 0 Then
                    lCollec.Add(CByte(Val("&h" & lCollecHex(lIdx))))
                End If
            Next

            mValue = lCollec.ToArray

        ElseIf lData.Substring(0, 5) = "dword" Then
            ' REG_DWORD
            mValueType = EValueType.REG_DWORD
            ' Skips "dword:" and reads the first eight hex digits as four bytes in written order:
            ' "dword:0000000a" gives 0, 0, 0, 10.
            lData = lData.Substring(6)
            ReDim mValue(3)
            For lIdx As Integer = 0 To 3
                mValue(lIdx) = CByte(Val("&h" & lData.Substring(lIdx * 2, 2)))
            Next

        Else
            ' Erreur
            NHLog.AddLog("ClsValue.New", "Clé non définie : '{0}'", pStr, NHLog.EPrio.WARNING)
            ' An unknown prefix leaves an empty byte array, set through the Value property, with
            ' type REG_NONE.
            Value = New Byte() {}
            mValueType = EValueType.REG_NONE

        End If
    End Sub

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Public ReadOnly Property ValueType() As EValueType
        Get
            Return mValueType
        End Get
    End Property

    Public Property Value() As Byte()
        Get
            Return mValue
        End Get
        Set(ByVal pValue() As Byte)
            ' Nothing is replaced by an empty array, so Value never returns Nothing after being
            ' set.
            If pValue IsNot Nothing Then
                mValue = pValue
            Else
                mValue = New Byte() {}
            End If
        End Set
    End Property

    Public ReadOnly Property ValueText() As String
        Get
            Select Case mValueType
                Case EValueType.REG_BINARY
                    Dim lCollecTxt As New List(Of String)
                    For lIdx As Integer = 0 To mValue.Length - 1
                        ' Hex gives uppercase digits, and prefixing 0 then keeping two characters
                        ' pads single digits: bytes 1, 171 give "01 AB".
                        lCollecTxt.Add(Right("0" + Hex(mValue(lIdx)), 2))
                    Next

                    Return String.Join(" ", lCollecTxt.ToArray)

                Case EValueType.REG_DWORD
                    Dim lTxt As String = "0x"
                    For lIdx As Integer = 0 To 3
                        lTxt &= Right("0" + Hex(mValue(lIdx)), 2)
                    Next
                    ' Rebuilds the number from the hex text. Masking with &HFFFFFFFFL keeps the
                    ' low 32 bits, so a negative Long from Val fits in UInteger: bytes 0, 0, 0, 10
                    ' give "0x0000000A (10)".
                    lTxt &= " (" & CUInt(CLng(Val(lTxt.Replace("0x", "&h"))) And &HFFFFFFFFL) & ")"
                    Return lTxt

                Case EValueType.REG_EXPAND_SZ
                    Return New System.Text.UnicodeEncoding().GetString(mValue)

                Case EValueType.REG_MULTI_SZ
                    Dim lCollecChr As New List(Of Byte)
                    Dim lCollecChaine As New List(Of String)
                    ' Bytes are read as UTF-16 code units. A 00 00 unit ends the current string,
                    ' and an empty string ends the list: 61 00 00 00 62 00 00 00 00 00 yields "a
                    ' b".
                    For lIdx As Integer = 0 To mValue.Length - 1 Step 2
                        If mValue(lIdx) = 0 And mValue(lIdx + 1) = 0 Then
                            If lCollecChr.Count = 0 Then
                                Exit For
                            Else
                                ' Fin de la chaine
                                lCollecChaine.Add(New System.Text.UnicodeEncoding().GetString(lCollecChr.ToArray))
                                lCollecChr.Clear()
                            End If
                        Else
                            lCollecChr.Add(mValue(lIdx))
                            lCollecChr.Add(mValue(lIdx + 1))
                        End If
                    Next

                    Return String.Join(" ", lCollecChaine.ToArray)

                Case EValueType.REG_NONE
                    Dim lCollecTxt As New List(Of String)
                    For lIdx As Integer = 0 To mValue.Length - 1
                        lCollecTxt.Add(Right("0" + Hex(mValue(lIdx)), 2))
                    Next

                    Return String.Join(" ", lCollecTxt.ToArray)

                Case EValueType.REG_SZ
                    Return New System.Text.UTF8Encoding().GetString(mValue)

                Case Else
                    ' Reached only for numbers outside the six enum members.
                    Return "Erreur : " & mValueType.ToString


            End Select
        End Get
    End Property

End Class
