''' <summary>
''' Guesses a text encoding from raw bytes in two steps that cls_DGV calls in order. First,
''' fnc_DetectEncodingFromBOM recognises a leading byte order mark and otherwise returns Nothing.
''' Only then does fnc_DetectEncodingWithoutBOM read the content. That second function rejects
''' likely binary data, recognises UTF-16LE, ASCII and JIS escape sequences, and otherwise scores
''' the bytes as Shift_JIS, EUC-JP and UTF-8 in separate passes. Both functions are shared and keep
''' no state.
''' </summary>
Public Class cls_Encoding
    Inherits frm_FileList

    '判定をFIXさせる閾値
    Private Const JUDGEFIX As Integer = 9999
    '判定に使用するサイズ
    Private Const JUDGESIZEMAX As Integer = 1000
    '1バイト（α）の重み（ウェイト）
    Private Const SingleByteWeight As Integer = 1
    '2バイト（αα）の重み（ウェイト）
    Private Const Multi_ByteWeight As Integer = 2

    Private Enum JISMODE
        ctrl = 0
        asci = 1
        roma = 2
        kana = 3
        kanO = 4
        kanN = 5
        kanH = 6
    End Enum

    ''' <summary>
    ''' BOM付き文字コード判定
    ''' </summary>
    Public Shared Function fnc_DetectEncodingFromBOM(ByVal bytes As Byte()) As System.Text.Encoding

        ' The length tests are staged at 2, then 3, then 4 bytes, so every index read is in range.
        ' Fewer than two bytes can hold no BOM.
        If bytes.Length < 2 Then
            Return Nothing
        End If

        If bytes(0) = &HFE AndAlso bytes(1) = &HFF Then
            'UTF-16BE
            Return New System.Text.UnicodeEncoding(True, True)
        End If

        If bytes(0) = &HFF AndAlso bytes(1) = &HFE Then
            'UTF-16LEかUTF-32LE
            If 4 <= bytes.Length AndAlso bytes(2) = &H0 AndAlso bytes(3) = &H0 Then
                Return New System.Text.UTF32Encoding(False, True)
            End If
            Return New System.Text.UnicodeEncoding(False, True)
        End If

        If bytes.Length < 3 Then
            Return Nothing
        End If

        If bytes(0) = &HEF AndAlso bytes(1) = &HBB AndAlso bytes(2) = &HBF Then
            Return New System.Text.UTF8Encoding(True, True)
        End If

        If bytes.Length < 4 Then
            Return Nothing
        End If

        If bytes(0) = &H0 AndAlso bytes(1) = &H0 AndAlso bytes(2) = &HFE AndAlso bytes(3) = &HFF Then
            Return New System.Text.UTF32Encoding(True, True)
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' BOMなし文字コード判定
    ''' </summary>
    Public Shared Function fnc_DetectEncodingWithoutBOM(ByVal bytes As Byte()) As System.Text.Encoding

        Dim byteLen As Integer = bytes.Length

        Dim b1 As Byte
        Dim b2 As Byte
        Dim b3 As Byte
        Dim b4 As Byte
        Dim flagBinary As Boolean = False

        '1バイト文字のみか調査
        Dim i As Integer
        For i = 0 To byteLen - 1
            b1 = bytes(i)
            ' Bytes 0x00 to 0x06, 0x7F and 0xFF mark the data as binary. The exception is a 0x00
            ' followed by a byte up to 0x7F, which returns UTF-16LE at once. For 41 00 42 00, the
            ' 00 at index 1 is followed by 42. A 0x00 as the last byte only sets the flag.
            If (b1 <= &H6 OrElse b1 = &H7F) OrElse b1 = &HFF Then
                flagBinary = True
                If b1 = &H0 AndAlso i < byteLen - 1 AndAlso bytes(i + 1) <= &H7F Then
                    'Unicode
                    Return System.Text.Encoding.Unicode
                End If
            End If
        Next i
        If flagBinary Then
            Return Nothing
        End If

        Dim CODE_ASCII As Boolean = True
        ' With no ESC (0x1B) and no byte of 0x80 or above, the data is ASCII. An empty array also
        ' reaches this point and returns ASCII.
        For i = 0 To byteLen - 1

            b1 = bytes(i)
            If b1 = &H1B OrElse (&H80 <= b1) Then
                CODE_ASCII = False
                Exit For
            End If

        Next i

        If CODE_ASCII = True Then
            Return System.Text.Encoding.ASCII
        End If

        ' The loop stops two bytes before the end so b1 to b3 stay in range. The longer escape
        ' forms check their own bounds before reading further, and the first listed sequence found
        ' returns code page 50220.
        For i = 0 To byteLen - 3
            b1 = bytes(i)
            b2 = bytes(i + 1)
            b3 = bytes(i + 2)

            If b1 = &H1B Then
                If b2 = &H24 AndAlso b3 = &H40 Then
                    'JIS_0208 1978
                    'JIS
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H24 AndAlso b3 = &H42 Then
                    'JIS_0208 1983
                    'JIS
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H28 AndAlso (b3 = &H42 OrElse b3 = &H4A) Then
                    'JIS_ASC
                    'JIS
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H28 AndAlso b3 = &H49 Then
                    '半角カナ
                    'JIS
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf i < byteLen - 3 Then
                    b4 = bytes(i + 3)
                    If b2 = &H24 AndAlso b3 = &H28 AndAlso b4 = &H44 Then
                        'JIS_0212
                        'JIS
                        Return System.Text.Encoding.GetEncoding(50220)
                    ElseIf i < byteLen - 5 AndAlso b2 = &H26 AndAlso b3 = &H40 AndAlso b4 = &H1B AndAlso (bytes(i + 4) = &H24 AndAlso bytes(i + 5) = &H42) Then
                        'JIS_0213
                        'JIS
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                End If
            End If
        Next i


        Dim sjisScore As Integer = 0
        Dim euc_jpScore As Integer = 0
        Dim utf8Score As Integer = 0

        ' Each pass scores one candidate on its own. A recognised two-byte sequence adds 2 and a
        ' three-byte one adds 3, and i skips the bytes used so they are not counted twice.
        For i = 0 To byteLen - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)
            If ((&H81 <= b1 AndAlso b1 <= &H9F) OrElse (&HE0 <= b1 AndAlso b1 <= &HFC)) AndAlso _
                ((&H40 <= b2 AndAlso b2 <= &H7E) OrElse (&H80 <= b2 AndAlso b2 <= &HFC)) Then
                'SHIFT_JIS
                sjisScore += 2
                i += 1
            End If
        Next i

        For i = 0 To byteLen - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)
            If (&HA1 <= b1 AndAlso b1 <= &HFE) AndAlso _
                (&HA1 <= b2 AndAlso b2 <= &HFE) OrElse _
            b1 = &H8E AndAlso (&HA1 <= b2 AndAlso b2 <= &HDF) Then
                'EUC_JP
                euc_jpScore += 2
                i += 1
            ElseIf i < byteLen - 2 Then
                b3 = bytes(i + 2)
                If b1 = &H8F AndAlso (&HA1 <= b2 AndAlso b2 <= &HFE) AndAlso _
                (&HA1 <= b3 AndAlso b3 <= &HFE) Then
                    'EUC_JP
                    euc_jpScore += 3
                    i += 2
                End If
            End If
        Next i

        For i = 0 To byteLen - 2
            b1 = bytes(i)
            b2 = bytes(i + 1)

            If (&HC0 <= b1 AndAlso b1 <= &HDF) AndAlso _
                (&H80 <= b2 AndAlso b2 <= &HBF) Then
                'UTF-8
                utf8Score += 2
                i += 1
            ElseIf i < byteLen - 2 Then
                b3 = bytes(i + 2)
                If (&HE0 <= b1 AndAlso b1 <= &HEF) AndAlso (&H80 <= b2 AndAlso b2 <= &HBF) AndAlso (&H80 <= b3 AndAlso b3 <= &HBF) Then
                    'UTF-8
                    utf8Score += 3
                    i += 2
                End If
            End If
        Next i

        ' The winner must beat both other scores strictly, so any tie, including all zero, returns
        ' Nothing. For E3 81 82, Shift_JIS scores 2 on E3 81, EUC-JP scores 0, and UTF-8 scores 3
        ' on all three bytes, so UTF-8 is returned.
        If euc_jpScore > sjisScore AndAlso euc_jpScore > utf8Score Then
            'EUC_JP
            Return System.Text.Encoding.GetEncoding(51932)
        ElseIf sjisScore > euc_jpScore AndAlso sjisScore > utf8Score Then
            'SHIFT_JIS
            Return System.Text.Encoding.GetEncoding(932)
        ElseIf utf8Score > euc_jpScore AndAlso utf8Score > sjisScore Then
            'UTF-8
            Return System.Text.Encoding.UTF8
        End If

        Return Nothing
    End Function

End Class
