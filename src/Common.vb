Imports System.IO   ' для работы с файлами

''' <summary>
''' Общие процедуры главного окна.
''' </summary>
Module Common

    '------------------------------------------------------------------------------------------------
    Sub ViewManual()                           ' Открыть описание программы
        ' Файл описания ищется так же, как базы данных: рядом с программой, затем в папке DATA
        Dim sManual As String = PathDB(MANUAL_DOC)
        If sManual.Length = 0 Then
            MessageBox.Show("Файл описания " & MANUAL_DOC & " не найден", TI, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        sManual = Path.GetFullPath(sManual.Replace("\", Path.DirectorySeparatorChar))
        ' Открыть программой, назначенной в системе; вне Windows это xdg-open
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & sManual & """")
        Else
            Process.Start(sManual)
        End If
    End Sub

End Module
