''' <summary>
''' Shared string helpers for display formatting, text cleanup and reversible encryption. strEncrypt
''' passes code-page-1252 bytes of message and key to clsRijndael and returns the result as hex via
''' String2HexString. strDecrypt reverses this, reading the hex back through HexString2BytaArray
''' before decrypting. Its input is expected to be strEncrypt output made with the same key.
''' </summary>
Public Class clsStringTools

    Shared Function TruncateStringATUnicodeEnd(ByVal sIn As String) As String
        Dim tmp As String = ""
        If Not String.IsNullOrEmpty(sIn) Then
            Dim UniCodeBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(sIn)
            Dim pos As Integer = 0
            ' Walks UTF-16 code units two bytes at a time. With no zero unit, pos ends at the
            ' array length, so the whole string is kept. "ab" & Chr(0) & "c" stops at pos 4,
            ' giving "ab".
            For pos = 0 To UniCodeBytes.Length - 2 Step 2
                If UniCodeBytes(pos) = 0 And UniCodeBytes(pos + 1) = 0 Then
                    Exit For
                End If
            Next
            tmp = System.Text.Encoding.Unicode.GetString(UniCodeBytes, 0, pos)
        End If
        Return tmp
    End Function

    Shared Function FormatCurrencyHU(ByVal iIn As Long) As String
        ' The culture's group separator is used; where it is a non-breaking space, 1234567 becomes
        ' "1.234.567 Ft".
        Dim tmp As String = Format(iIn, "#,##0").Replace(Chr(160), ".") & " Ft"
        Return tmp
    End Function


    Shared Function strEncrypt(ByVal strMsg As String, ByVal pKey As String) As String
        Try
            Dim rnd As New clsRijndael
            Dim strBytes As Byte() = System.Text.Encoding.GetEncoding(1252).GetBytes(strMsg)
            Dim keyBytes As Byte() = System.Text.Encoding.GetEncoding(1252).GetBytes(pKey)
            Dim encryptedBinary As Byte() = rnd.EncryptData(strBytes, keyBytes)
            rnd = Nothing
            Dim sTmp As String = String2HexString(encryptedBinary)
            strEncrypt = sTmp
        Catch ex As Exception
            strEncrypt = ""
        End Try
    End Function

    Shared Function strDecrypt(ByVal strMsg As String, ByVal pKey As String) As String
        Try
            Dim rnd As New clsRijndael
            Dim strBytes As Byte() = HexString2BytaArray(strMsg)
            Dim keyBytes As Byte() = System.Text.Encoding.GetEncoding(1252).GetBytes(pKey)

            Dim encryptedBinary As Byte() = rnd.DecryptData(strBytes, keyBytes)
            rnd = Nothing
            Dim sTmp As String = System.Text.Encoding.GetEncoding(1250).GetString(encryptedBinary)
            strDecrypt = sTmp
        Catch ex As Exception
            strDecrypt = ""
        End Try
    End Function

    Shared Function HexString2BytaArray(ByVal HexString As String) As Byte()
        '1., Byte tömb kezdeti értékek beállítása
        Dim tmpBA As Byte() = Nothing
        Dim tmpLen As Long = 0
        Dim i As Long = 0
        Dim lenByte As Long = 0

        '2., Stringbe elhelyezkedő byte-ok száma
        lenByte = Len(HexString) / 2

        '3., Bytetömb allokálás
        ReDim tmpBA(lenByte - 1)

        '4., Konvertálás string->Bytetömb
        For tmpLen = 1 To Len(HexString) Step 2
            ' Each two-digit slice is parsed with a hex prefix and stored in the next slot, so
            ' "0AFF" becomes bytes 10 and 255.
            tmpBA(i) = Val("&h" + Mid(HexString, tmpLen, 2))
            i = i + 1
        Next

        '5., Visszatérési érték
        HexString2BytaArray = tmpBA
    End Function

    Shared Function String2HexString(ByVal myBytes As Byte()) As String
        '1., Változók inicializálása
        Dim sRes As New System.Text.StringBuilder("")
        Dim sTmp As String
        Dim bPlace As Byte

        '2., Hex string konvertálása
        For Each bPlace In myBytes
            sTmp = Hex(bPlace).ToString()
            ' Hex drops leading zeros, so byte 10 gives "A" and is padded to "0A". This keeps two
            ' digits per byte for HexString2BytaArray.
            If Len(sTmp) < 2 Then
                sTmp = "0" & sTmp
            End If
            sRes = sRes.Append(sTmp)
        Next

        '3., Visszatérési érték
        String2HexString = sRes.ToString
    End Function

    Shared Function ReplaceHun(ByVal sIn As String) As String
        Dim tmp As String = sIn
        ' Both cases of the nine accented vowels are replaced with underscores, giving 18
        ' replacements; all other characters are left unchanged.
        tmp = tmp.Replace("á", "_").Replace("Á", "_").Replace("é", "_").Replace("É", "_").Replace("ű", "_").Replace("Ű", "_")
        tmp = tmp.Replace("ú", "_").Replace("Ú", "_").Replace("ő", "_").Replace("Ő", "_").Replace("ó", "_").Replace("Ó", "_")
        tmp = tmp.Replace("ü", "_").Replace("Ü", "_").Replace("ö", "_").Replace("Ö", "_").Replace("í", "_").Replace("Í", "_")
        Return tmp
    End Function
End Class
