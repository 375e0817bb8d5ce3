' Converts single characters to substitute or code-point text, classifies characters by Unicode
' block, and checks e-mail syntax in two passes. A regex replacement first hands the domain to
' fnc_DomainMapper, which rewrites it to ASCII and reports failure through is_Invalid_Address
' rather than its return value. A second pattern then tests the rewritten address, so the flag
' must be cleared before the replacement and read after it.
Option Explicit On
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Class cls_Functions : Inherits ConvText.frm_Main

    ''' <summary>
    ''' Set only by fnc_DomainMapper and cleared at the start of each fnc_IsValidEmail call, so it
    ''' reflects the latest domain conversion.
    ''' </summary>
    Public is_Invalid_Address As Boolean = False

    ''' <summary>
    ''' Pairs of uppercase input and replacement, scanned in row order. Several inputs share an
    ''' output, e.g. A and V both give S, so a result cannot be traced back to one input.
    ''' </summary>
    Public ConvTbl_AlphaNumeric As String(,) = {
        {"A", "S"}, {"B", "A"}, {"C", "Q"}, {"D", "K"}, {"E", "T"}, {"F", "8"}, {"G", "5"}, {"H", "B"}, {"I", "V"},
        {"J", "Y"}, {"K", "P"}, {"L", "2"}, {"M", "U"}, {"N", "N"}, {"O", "4"}, {"P", "3"}, {"Q", "X"}, {"R", "7"},
        {"S", "W"}, {"T", "Z"}, {"U", "6"}, {"V", "S"}, {"W", "C"}, {"X", "H"}, {"Y", "9"}, {"Z", "M"},
        {"0", "E"}, {"1", "G"}, {"2", "H"}, {"3", "D"}, {"4", "J"}, {"5", "Q"}, {"6", "M"}, {"7", "X"}, {"8", "R"}, {"9", "F"}}

    ''' <summary>
    ''' 指定された文字が漢字かどうかを判定します.
    ''' </summary>
    ''' <param name="c">判定する文字</param>
    ''' <returns>結果</returns>
    Public Shared Function fnc_IsKanji(ByVal c As Char) As Boolean
        ' Tests the UTF-16 code unit against CJK ideograph blocks and the hiragana, katakana and
        ' halfwidth katakana blocks, so kana return True as well; characters outside the Basic
        ' Multilingual Plane arrive as surrogate halves and match none.
        Return (&H4E00 <= AscW(c) AndAlso AscW(c) <= &H9FCF) OrElse
               (&HF900 <= AscW(c) AndAlso AscW(c) <= &HFAFF) OrElse
               (&H3400 <= AscW(c) AndAlso AscW(c) <= &H4DBF) OrElse
               (&H3041 <= AscW(c) AndAlso AscW(c) <= &H309F) OrElse
               c = "ー"c OrElse c = "゠"c OrElse
               (&H30A0 <= AscW(c) AndAlso AscW(c) <= &H30FF) OrElse
               (&H31F0 <= AscW(c) AndAlso AscW(c) <= &H31FF) OrElse
               (&H3099 <= AscW(c) AndAlso AscW(c) <= &H309C) OrElse
               (&HFF65 <= AscW(c) AndAlso AscW(c) <= &HFF9F)
    End Function

    ''' <summary>
    ''' 英数字の置換変換
    ''' </summary>
    ''' <param name="Input_AlphaNumeric">入力した英数字</param>
    ''' <returns></returns>
    Public Function fnc_Conv_AlphaNumeric(ByVal Input_AlphaNumeric As String) As String

        ' The whole argument is uppercased before comparing, so only a one-character string can
        ' match: "b" returns "A", while "ab" returns "?".
        For i As Integer = 0 To ConvTbl_AlphaNumeric.GetUpperBound(0)
            ' テーブル照合
            If Input_AlphaNumeric.ToUpper = ConvTbl_AlphaNumeric(i, 0) Then
                ' 変換後英数字
                Return ConvTbl_AlphaNumeric(i, 1)
            End If
        Next
        Return "?"
    End Function

    ''' <summary>
    ''' 漢字を16進数UNIC0DEに変換
    ''' </summary>
    ''' <param name="Input_Kanji">入力した漢字</param>
    ''' <returns></returns>
    Public Function fnc_Conv_Hex(ByVal Input_Kanji As String) As String

        ' If the argument is empty or only spaces, Substring then has nothing to take and throws.
        Dim Prm As String = Input_Kanji
        Prm = Prm.Replace(" ", "")              ' 半角スペースを除去
        Prm = Prm.Replace("　", "")             ' 全角スペースを除去

        Dim UNICODE As String = ""
        ' Only the first character counts: AscW gives its code as a decimal string, which Hex
        ' parses back, so "漢" yields 28450 and then "6F22".
        UNICODE = UNICODE & Hex(AscW(Prm.Substring(0, 1)).ToString)  ' 途中"&H"が付き物で邪魔くさい

        Return Replace(UNICODE, "&H", "")

    End Function

    ''' <summary>
    ''' 漢字を整数UNIC0DEに変換
    ''' </summary>
    ''' <param name="Input_Kanji">入力した漢字</param>
    ''' <returns></returns>
    Public Function fnc_Conv_Integer(ByVal Input_Kanji As String) As String

        Dim Prm As String = Input_Kanji
        Prm = Prm.Replace(" ", "")              ' 半角スペースを除去
        Prm = Prm.Replace("　", "")             ' 全角スペースを除去

        Dim UNICODE As String = ""
        ' Same first-character rule, kept in decimal: "漢" returns "28450".
        UNICODE = UNICODE & AscW(Prm.Substring(0, 1)).ToString

        Return UNICODE

    End Function

    ''' <summary>
    ''' Eメールアドレスの妥当性を検証
    ''' </summary>
    ''' <param name="strIn">確認したいメールアドレス</param>
    ''' <returns>True=妥当 False=不当</returns>
    Public Function fnc_IsValidEmail(ByVal strIn As String) As Boolean
        ' fnc_DomainMapper only ever sets the flag, so without this reset an earlier failure would
        ' reject this address.
        Me.is_Invalid_Address = False

        ' Return true if strIn is in valid e-mail format.
        If String.IsNullOrEmpty(strIn) Then
            ' 空値なので検証のしようがなく
            Return False
        End If

        ' Use IdnMapping class to convert Unicode domain names.
        Try
            ' Everything from the first @ to the end goes to the mapper, e.g. "bücher.example"
            ' becomes "xn--bcher-kva.example", whose labels start with ASCII as the later pattern
            ' requires.
            strIn = Regex.Replace(strIn, "(@)(.+)$", New MatchEvaluator(AddressOf fnc_DomainMapper),
                                  RegexOptions.None, TimeSpan.FromMilliseconds(200))
        Catch e As RegexMatchTimeoutException
            ' ドメイン名のマッチング・タイムアウト
            Return False
        End Try

        If Me.is_Invalid_Address Then
            ' ドメイン名が不正アドレス
            Return False
        End If

        ' Return true if strIn is in valid e-mail format.
        Try
            ' The local part is quoted or starts and ends with a letter or digit with no doubled
            ' dots; the domain is a bracketed dotted quad or labels ending in 2 to 17
            ' alphanumerics.
            Return Regex.IsMatch(strIn,
                  "^(?(" & Chr(34) & ")(" & Chr(34) & "[^" & Chr(34) & "]+?" & Chr(34) & "@)|" &
                  "(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" &
                  "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,17}))$",
                  RegexOptions.IgnoreCase, TimeSpan.FromMilliseconds(250))
        Catch e As RegexMatchTimeoutException
            ' 確認メールアドレスのマッチング・タイムアウト（正規表現が不正の可能性大）
            Return False
        End Try

    End Function

    ''' <summary>
    ''' メールアドレスのドメイン名が有効なのかどうかを検査
    ''' </summary>
    ''' <param name="match">メールアドレスのパラメータ</param>
    ''' <returns>メールアドレス・ドメイン</returns>
    Public Function fnc_DomainMapper(ByVal match As Match) As String
        Dim idn As IdnMapping = New IdnMapping

        Dim domainName As String = match.Groups(2).Value
        Try
            ' On failure the flag is raised but the unconverted name is still returned, so the
            ' replacement completes.
            domainName = idn.GetAscii(domainName)
        Catch e As ArgumentException
            ' ドメイン名が無効（許容リストの中で）
            Me.is_Invalid_Address = True
        End Try
        Return match.Groups(1).Value + domainName
    End Function

End Class
