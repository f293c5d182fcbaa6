''' <summary>
''' Obscures text by moving each character 128 codes. A code below 128 gains 128, a code above 128
''' loses 128, and 128 stays. Running it twice restores codes 1 to 255, so one call serves both
''' ways: "A" (65) becomes 193, then 65 again.
''' </summary>
Module modSecurity

    Public Function EncryptDecrypt(ByVal strText As String) As String
        Dim intTextPosition As Long
        Dim strEncrypted As String = ""
        Dim strTextLetter As String
        Dim lngTextLetterAsc As Long
        For intTextPosition = 1 To Len(strText)
            strTextLetter = Mid$(strText, intTextPosition, 1)
            lngTextLetterAsc = Asc(strTextLetter)
            If lngTextLetterAsc > 128 Then
                lngTextLetterAsc = lngTextLetterAsc - 128
            ElseIf lngTextLetterAsc < 128 Then
                lngTextLetterAsc = lngTextLetterAsc + 128
            Else
                lngTextLetterAsc = 128
            End If
            strEncrypted = strEncrypted + Chr(lngTextLetterAsc)
        Next intTextPosition
        Return strEncrypted
    End Function

End Module
