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
            MessageBox.Show("Файл описания " & MANUAL_DOC & " не найден", TI, 0, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Открыть программой, назначенной в системе
        Process.Start(Path.GetFullPath(sManual.Replace("\", Path.DirectorySeparatorChar)))
    End Sub

End Module
