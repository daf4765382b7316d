''' <summary>
''' 共通ツール: 文字列・数値変換と明細のサブ行番号
''' </summary>
Public Module modMyTool

    ''' <summary>明細のサブ行（サイズ）番号 1～10</summary>
    Public Iterator Function SubGyoIndex() As IEnumerable(Of Integer)
        ' Yields 1 through 10 inclusive, anew on each enumeration.
        For intI As Integer = 1 To 10
            Yield intI
        Next
    End Function

    ''' <summary>数値に変換します（区切りの , / は除く）。空白や数値でない時は 0</summary>
    Public Function fncCheck_CDec(ByVal strValue As String) As Decimal
        Dim decRet As Decimal
        ' Prefixing "" turns Nothing into an empty string, so the Replace calls never see null.
        ' Commas and slashes are dropped before parsing, so "1,234" gives 1234. Blank or
        ' unparseable text gives 0.
        If Decimal.TryParse(("" & strValue).Replace(",", "").Replace("/", "").Trim, decRet) Then Return decRet
        Return 0
    End Function

    Public Function fncCheck_CInt(ByVal strValue As String) As Integer
        ' Truncates toward zero, so "-3.7" gives -3. A value outside the Integer range makes CInt
        ' throw.
        Return CInt(Math.Truncate(fncCheck_CDec(strValue)))
    End Function

    Public Function fncCheck_CLng(ByVal strValue As String) As Long
        Return CLng(Math.Truncate(fncCheck_CDec(strValue)))
    End Function

    ''' <summary>全角文字を含む時 True</summary>
    Public Function fncCheck_2ByteStr(ByVal strValue As String) As Boolean
        ' Code page 932 counts a double-byte character as 2 bytes. A byte count above the
        ' character count therefore means at least one double-byte character is present.
        Return fncGetByteSize(strValue) <> ("" & strValue).Length
    End Function

    ''' <summary>改行・タブを除きます</summary>
    Public Function TrimCrLf(ByVal strValue As String) As String
        Return ("" & strValue).Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "")
    End Function

    ''' <summary>Shift_JIS のバイト数で intByte までに切り詰めます</summary>
    Public Function fncTrimByteSize(ByVal strValue As String, ByVal intByte As Integer) As String
        Dim strRet As String = "" & strValue
        ' Drops one character at a time from the end until the byte count fits. For example, "あいう"
        ' with a limit of 5 bytes goes from 6 bytes to "あい" at 4.
        Do While fncGetByteSize(strRet) > intByte
            strRet = strRet.Substring(0, strRet.Length - 1)
        Loop
        Return strRet
    End Function

    Private Function fncGetByteSize(ByVal strValue As String) As Integer
        Return System.Text.Encoding.GetEncoding(932).GetByteCount("" & strValue)
    End Function

End Module
