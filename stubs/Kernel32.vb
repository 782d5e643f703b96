Imports System.IO
Imports System.Text

''' <summary>
''' Stand-in for the two INI calls of KERNEL32.DLL (GetPrivateProfileStringA and
''' WritePrivateProfileStringA), which no Windows DLL serves here. It does their work on the INI
''' file: [section] and key=value lines, names compared without regard to case, text in the
''' system ANSI code page (Encoding.Default).
''' </summary>
Module Kernel32
    '
    ' 関数名　　：GetPrivateProfileString
    ' 機能概要　：INIファイルから値を取得し、バッファに値とNULを詰める
    ' 引数　　　：セクション名、キー名、既定値、バッファ、バッファサイズ、ファイル名
    ' 戻り値　　：バッファに詰めた値の文字数
    '
    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim strValue As String = lpDefault
        Dim lines As List(Of String) = ReadLines(lpFileName)
        Dim intKey As Integer = FindKey(lines, lpAppName, lpKeyName)

        If intKey >= 0 Then
            ' Quotation marks around a value are kept here; Windows drops a matching pair of
            ' single or double quotes. A null section or key name also finds nothing, where
            ' Windows returns every section or key name.
            strValue = lines(intKey).Substring(lines(intKey).IndexOf("="c) + 1).Trim()
        End If
        If strValue.Length > nSize - 1 Then
            strValue = strValue.Substring(0, nSize - 1)
        End If
        lpReturnedString = strValue & ControlChars.NullChar & lpReturnedString.Substring(Math.Min(strValue.Length + 1, lpReturnedString.Length))
        Return strValue.Length
    End Function
    '
    ' 関数名　　：WritePrivateProfileString
    ' 機能概要　：INIファイルに値を書き込み（ファイル・セクション・キーは無ければ作成）
    ' 引数　　　：セクション名、キー名、値、ファイル名
    ' 戻り値　　：成功したら1、失敗したら0
    '
    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = ReadLines(lpFileName)
        Dim intKey As Integer = FindKey(lines, lpAppName, lpKeyName)
        Dim intSection As Integer = FindSection(lines, lpAppName)

        ' A null value is written as an empty key, where Windows deletes the key. A null key name
        ' does not delete the section as it does in Windows.
        If intKey >= 0 Then
            lines(intKey) = lpKeyName & "=" & lpString
        ElseIf intSection >= 0 Then
            lines.Insert(SectionEnd(lines, intSection), lpKeyName & "=" & lpString)
        Else
            lines.Add("[" & lpAppName & "]")
            lines.Add(lpKeyName & "=" & lpString)
        End If
        Try
            File.WriteAllLines(lpFileName, lines, Encoding.Default)
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
        Return 1
    End Function

    Private Function ReadLines(ByVal strFile As String) As List(Of String)
        If Not File.Exists(strFile) Then
            Return New List(Of String)
        End If
        Return New List(Of String)(File.ReadAllLines(strFile, Encoding.Default))
    End Function

    Private Function FindSection(ByVal lines As List(Of String), ByVal strSection As String) As Integer
        For intCnt As Integer = 0 To lines.Count - 1
            If String.Equals(lines(intCnt).Trim(), "[" & strSection & "]", StringComparison.OrdinalIgnoreCase) Then
                Return intCnt
            End If
        Next
        Return -1
    End Function

    ' セクションの次の行から、次のセクション見出しの手前（無ければファイル末尾）まで
    Private Function SectionEnd(ByVal lines As List(Of String), ByVal intSection As Integer) As Integer
        Dim intCnt As Integer = intSection + 1
        Do While intCnt < lines.Count AndAlso Not lines(intCnt).TrimStart().StartsWith("[")
            intCnt += 1
        Loop
        Return intCnt
    End Function

    Private Function FindKey(ByVal lines As List(Of String), ByVal strSection As String, ByVal strKey As String) As Integer
        Dim intSection As Integer = FindSection(lines, strSection)
        If intSection < 0 Then
            Return -1
        End If
        For intCnt As Integer = intSection + 1 To SectionEnd(lines, intSection) - 1
            Dim intEq As Integer = lines(intCnt).IndexOf("="c)
            If intEq > 0 AndAlso String.Equals(lines(intCnt).Substring(0, intEq).Trim(), strKey, StringComparison.OrdinalIgnoreCase) Then
                Return intCnt
            End If
        Next
        Return -1
    End Function
End Module
