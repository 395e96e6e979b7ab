Imports System.IO   ' для работы с файлами

''' <summary>
''' Сведения о системе и чтение ini-файлов без обращения к библиотекам Windows.
''' </summary>
Module API

    '------------------------------------------------------------------------------------------------
    Function ComputerName() As String          ' Имя ЭВМ
        ComputerName = Environment.MachineName
    End Function
    '------------------------------------------------------------------------------------------------
    Function UserName() As String              ' Имя пользователя
        UserName = Environment.UserName
    End Function
    '------------------------------------------------------------------------------------------------
    Function sGetINI(ByVal sINIFile As String, ByVal sSection As String, _
                     ByVal sKey As String, ByVal sDefault As String) As String
        ' Чтение значения ключа sKey из секции [sSection] ini-файла sINIFile;
        ' нет файла, секции или ключа - значение sDefault
        Dim sLine, sCurrent As String
        Dim iEq As Integer
        sGetINI = sDefault
        If Not File.Exists(sINIFile) Then Exit Function
        sCurrent = ""
        For Each sLine In File.ReadAllLines(sINIFile)
            sLine = sLine.Trim()
            If sLine.StartsWith("[") AndAlso sLine.EndsWith("]") Then
                sCurrent = sLine.Substring(1, sLine.Length - 2).Trim()   ' Новая секция
            ElseIf String.Compare(sCurrent, sSection, True) = 0 Then
                iEq = sLine.IndexOf("=")
                If iEq > 0 AndAlso String.Compare(sLine.Substring(0, iEq).Trim(), sKey, True) = 0 Then
                    Return sLine.Substring(iEq + 1).Trim()               ' Ключ найден
                End If
            End If
        Next
    End Function

End Module
