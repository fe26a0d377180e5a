''' <summary>
''' Guesses the text encoding of a byte array through an ordered series of checks. Control bytes are
''' checked first and give UTF-16 or Nothing. Next, an ISO-2022-JP escape sequence wins outright.
''' Otherwise, separate passes count bytes that fit Shift_JIS, EUC-JP and UTF-8 multibyte patterns,
''' and the strictly largest count wins, with UTF-8 as the fallback.
''' </summary>
Public Class clsDetectEncode

    ''' <summary>
    ''' lc_BOM is reset to False first, so it is only True when the UTF-8 branch sees a BOM. An
    ''' empty or one-byte array skips every pair loop and ends at the UTF-8 default.
    ''' </summary>
    Public Shared Function GetCode(ByVal byts() As Byte, ByRef lc_BOM As Boolean) As System.Text.Encoding
        Dim F_Length As Integer = byts.Length 'データ数
        Dim j As Integer

        Dim NonLetterCount As Integer = 0       '制御文字の数
        Dim UnicodeCount As Integer = 0         'Unicode内の制御文字の数
        Dim ShiftJisLetterCount As Integer = 0  'Shift_JISのデータ数(全角)
        Dim EucJpLetterCount As Integer = 0     'EUC-JPのデータ数(全角)
        Dim Utf8LetterCount As Integer = 0      'UTF-8の数データ数(全角)
        'BOM付チェック
        lc_BOM = False
        '制御文字チェック
        For j = 0 To F_Length - 1
            ' Bytes 0x00-0x06, 0x7F and 0xFF count as non-text, and any one of them ends detection
            ' before the multibyte passes.
            If byts(j) <= 6 OrElse byts(j) = &H7F OrElse byts(j) = &HFF Then
                NonLetterCount = NonLetterCount + 1
                If F_Length - 1 > j Then
                    ' A zero byte that follows an ASCII-range byte, and is not the last byte, is
                    ' taken as evidence of UTF-16, where ASCII characters are stored as the
                    ' character byte and then a zero.
                    If byts(j) = &H0 AndAlso j > 0 AndAlso byts(j - 1) <= &H7F Then
                        UnicodeCount = UnicodeCount + 1
                    End If
                End If
            End If
        Next j

        'Unicode2バイト,4バイトコードかどうか調べる
        If NonLetterCount > 0 Then
            If UnicodeCount > 0 Then
                Return System.Text.Encoding.Unicode
            Else
                ' Control bytes without that zero pattern return Nothing, so callers must handle a
                ' missing encoding.
                Return Nothing
            End If
        End If

        Dim max As Integer = F_Length - 2
        For j = 0 To max
            'バイナリシーケンスの判定を優先する

            'ISO-2022-JP
            Dim a As Byte = byts(j)
            ' Pair loops end at the second-to-last index so byts(j + 1) stays in range. Longer
            ' sequences also compare F_Length with j before reading further.
            Dim b As Byte = byts(j + 1)

            If a = 27 Then
                'JISエスケープ
                'ESC $ @
                If b >= &H80 Then
                    ' An escape followed by a byte of 0x80 or above is reported as ASCII, and the
                    ' scan stops there.
                    Return System.Text.Encoding.ASCII
                End If
                If F_Length - 2 > j AndAlso b = &H24 AndAlso byts(j + 2) = &H40 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If F_Length - 2 > j AndAlso b = &H24 AndAlso byts(j + 2) = &H42 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If

                'ESC & @ ESC $ B
                If F_Length - 5 > j AndAlso b = &H26 AndAlso byts(j + 2) = &H40 AndAlso byts(j + 3) = &H1B AndAlso byts(j + 4) = &H24 AndAlso byts(j + 5) = &H42 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If

                'ESC $ (
                If F_Length - 3 > j AndAlso b = &H24 AndAlso byts(j + 2) = &H28 AndAlso byts(j + 3) = &H44 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                'ESC ( B
                'ESC ( J
                If F_Length - 2 > j AndAlso b = &H28 Then
                    If byts(j + 2) = &H42 OrElse byts(j + 2) = &H4A Then
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                End If
                'ESC ( I
                If F_Length - 2 > j AndAlso b = &H28 AndAlso byts(j + 2) = &H49 Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
            End If
        Next j

        'find 0x81-0x9F 0xE0-0xFC
        max = F_Length - 2
        For j = 0 To max
            Dim a As Byte = byts(j)
            Dim b As Byte = byts(j + 1)

            ' A lead byte with a valid trail byte counts two. For example, 0x82 0xA0 adds 2, and
            ' the extra increment plus Next moves j past the trail byte.
            If (a >= &H81 AndAlso a <= &H9F) OrElse (a >= &HE0 AndAlso a <= &HFC) Then
                '第1バイトなら第2バイトが0x40から0xFCかどうかの確認
                If (b >= &H40 AndAlso b <= &H7E) OrElse (b >= &H80 AndAlso b <= &HFC) Then
                    ShiftJisLetterCount = ShiftJisLetterCount + 2
                    j = j + 1
                End If
            End If
        Next j

        '日本語 EUC ＆ JIS X 0212 判定
        max = F_Length - 2
        For j = 0 To max
            Dim a As Byte = byts(j)
            Dim b As Byte = byts(j + 1)

            ' Two-byte kanji pairs and 0x8E kana pairs count two, and 0x8F triples count three. j
            ' skips each matched sequence so its bytes are not counted again.
            If (a >= &HA1) AndAlso (a <= &HFE) AndAlso (b >= &HA1) AndAlso (b <= &HFE) OrElse (a = &H8E) AndAlso (b >= &HA1) AndAlso (b <= &HDF) Then
                '1バイト目 == EUC 第2・第1水準漢字 && 2バイト目 == EUC 第2・第1水準漢字
                '1バイト目 == EUC 単バイトカナ     && 2バイト目 == EUC 単バイトカナ
                EucJpLetterCount = EucJpLetterCount + 2
                j = j + 1
            ElseIf (F_Length - 2 > j) AndAlso _
                                                            a = &H8F AndAlso (&HA1 <= b) AndAlso (b <= &HFE) AndAlso (&HA1 <= byts(j + 2)) AndAlso (byts(j + 2) <= &HFE) Then
                '1バイト目 == EUC 3バイトコード && 2・3バイト目がEUC 第3水準漢字
                EucJpLetterCount = EucJpLetterCount + 3
                j = j + 2
            End If
        Next j

        'UTF-8 = 2,3 bytes code
        max = F_Length - 2
        For j = 0 To max
            Dim a As Byte = byts(j)
            Dim b As Byte = byts(j + 1)

            ' Only two- and three-byte UTF-8 forms are counted, so four-byte sequences add
            ' nothing.
            If (a >= &HC0 AndAlso a <= &HDF) AndAlso (b >= &H80 AndAlso b <= &HBF) Then
                Utf8LetterCount = Utf8LetterCount + 2
                j = j + 1
            ElseIf (F_Length - 2 > j) AndAlso _
                (&HE0 <= a AndAlso a <= &HEF) AndAlso (&H80 <= b AndAlso b <= &HBF) AndAlso (&H80 <= byts(j + 2)) AndAlso (byts(j + 2) <= &HBF) Then
                Utf8LetterCount = Utf8LetterCount + 3
                j = j + 2
            End If
        Next j

        '文字数の一番多いコードに決定する
        If EucJpLetterCount > ShiftJisLetterCount AndAlso EucJpLetterCount > Utf8LetterCount Then
            Return System.Text.Encoding.GetEncoding(51932)
        ElseIf ShiftJisLetterCount > EucJpLetterCount AndAlso ShiftJisLetterCount > Utf8LetterCount Then
            Return System.Text.Encoding.GetEncoding(932)
        ElseIf Utf8LetterCount > EucJpLetterCount AndAlso Utf8LetterCount > ShiftJisLetterCount Then
            ' The BOM test looks only at the first three bytes, compared through their hexadecimal
            ' text.
            If F_Length >= 3 AndAlso Hex$(byts(0)) = "EF" AndAlso Hex$(byts(1)) = "BB" AndAlso Hex$(byts(2)) = "BF" Then
                lc_BOM = True
            End If
            Return System.Text.Encoding.UTF8
        End If

        'デフォルトはUTF-8
        Return System.Text.Encoding.UTF8

    End Function

End Class
