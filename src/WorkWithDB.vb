Imports System.Data.OleDb
Imports System.IO   ' для работы с файлами
Imports System.Windows.Forms.Application
Imports VB = Microsoft.VisualBasic

''' <summary>
''' Shared database helpers. Each classifier class is a table named by its two-digit number. Its
''' rows are keyed by a four-character CODE in which "x" fills the levels below the row's own:
''' "3xxx" is a subclass, "34xx" a group, "345x" a subgroup and "3452" a type.
''' </summary>
Module WorkWithDB

    ' Инициализация переменных доступа к БД
    Public Const DATABASE As String = "DATABASE.mdb"                   ' Файл основной БД
    Public Const BAZA As String = "BAZA.mdb"                           ' Файл с тестовыми выборками
    Public Const CLASSIFER As String = "CLASSIFER.mdb"                 ' Файл классификатора
    Public Const REGISTRAR_INI As String = "Registrar.ini"              ' Имя ini-файла
    ''' <summary>
    ''' Most functions reassign these shared objects and strConn, so after any call they refer to
    ''' the last database opened.
    ''' </summary>
    Public cn As OleDbConnection                                       ' Подключение к базе данных
    Public da As OleDbDataAdapter                                      ' Посредник между БД и набором данных
    Public ds As DataSet                                               ' Набор данных
    Public dt As DataTable                                             ' Набор таблиц
    Public row As DataRow                                              ' ОДНА строка таблицы
    Public cb As OleDbCommandBuilder                                   ' Строитель запросов
    Public firmCode As String                                          ' Код организации

    Public sSQL As String                                              ' SQL-запрос
    Public strConn As String                                           ' Строка подключения
    Public Const NS As String = ""                                     ' Строка для общих сообщений
    Public Const TI As String = " Регистратор ЕСКД 3.2"                ' Заголовок в окне сообщения
    Public Const MANUAL_DOC As String = "Registrar32.doc"              ' Имя файла документации
    Public Const MY_COMPUTERS As String = "TELDENEX, STATION6-I"         ' Мои ЭВМ
    Private num As String                                              ' ПРИВАТНАЯ переменная строкового типа
    Private i As Integer                                               ' ПРИВАТНАЯ переменная целого типа

    ''' <summary>
    ''' A connection string is always STR_CONN, then the database path, then STR_CONN_END. The Jet
    ''' 4.0 OLE DB provider exists only for 32-bit processes.
    ''' </summary>
    Public Const STR_CONN As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source="       ' Постоянная величина
    Public Const STR_CONN_END As String = ";User ID=admin; Jet OLEDB:Database Password=@@@" ' Постоянная величина

    '------------------------------------------------------------------------------------------------
    Function sDBLocationFromINI(ByVal sINIFile As String) As String     ' Процедура чтения ini-файла

        ' Функция построчного чтения из файла сведений о рабочей БД, расположении каталогов
        ' Параметры внешнего запуска путь и расширение ini-файла

        sINIFile = StartupPath & "\" & sINIFile
        ' The ini file is looked up next to the executable, in section "Registrar" under key
        ' "DBLocation", with "" as the default.
        sDBLocationFromINI = sGetINI(sINIFile, "Registrar", "DBLocation", "")
        ' The empty result is still returned after the message, so callers must test its length.
        If sDBLocationFromINI.Length = 0 Then _
            MessageBox.Show("В файле Registrar.ini нет пути к базе данных", TI, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Function
    '------------------------------------------------------------------------------------------------
    Function PathDB(Optional ByRef nameDB As String = "") As String   ' Поиск места расположения БД
        ' nameDB - имя БД, которую нужно найти
        Dim nextP, pathMe, foldDATA As String     ' Переменные пути к ПО, базе и возвращаемого результата
        ' Search order with no name given: BAZA next to the executable, then DATABASE next to it,
        ' then DATABASE in the DATA folder. BAZA is never sought in DATA.
        pathMe = StartupPath & "\"                     ' Папка, где находится исполняемый файл
        nextP = pathMe
        Do      ' цикл поиска папки DATA начиная с пути, где лежит исполняемый файл
            nextP = nextP & "..\"
            ' DATA is sought inside each ancestor folder. With the executable in C:\A\B\bin\, the
            ' first probe is C:\A\B\bin\..\DATA, that is, C:\A\B\DATA.
            foldDATA = Dir(nextP & "DATA", vbDirectory) ' ищем папку DATA на соседних уровнях
            If VB.InStr(1, foldDATA, "DATA", CompareMethod.Text) > 0 Then   ' если папка DATA найдена
                nextP = nextP & foldDATA & "\"              ' добавляем к пути ее название
                Exit Do
            End If
            ' After the loop, a non-empty foldDATA means DATA was found and nextP ends with
            ' "DATA\".
            foldDATA = ""
        Loop Until nextP Like "*\..\..\..\..\*"              ' выходить, если нет папки DATA
        PathDB = ""   ' Результат
        ' nameDB is ByRef, so the caller receives the name of the database actually found.
        If nameDB.Length = 0 Then                          ' БД не задана
            ' When both files lie next to the executable, the test database wins over the working
            ' one.
            nameDB = BAZA                                 ' Тествая БД                                                 
            PathDB = pathMe & BAZA
            If File.Exists(PathDB) Then Exit Function    ' Да, есть тествая БД здесь
            nameDB = DATABASE                          ' Рабочая БД
            PathDB = pathMe & nameDB
            If File.Exists(PathDB) Then Exit Function  ' Да, есть рабочая БД здесь
            If foldDATA.Length > 0 Then
                PathDB = nextP & nameDB                   ' Есть ли БД в папке DATA на соседних уровнях?
                If File.Exists(PathDB) Then Exit Function
            End If
        Else
            PathDB = pathMe & nameDB      ' Конкретная БД
            If File.Exists(PathDB) Then Exit Function
            If foldDATA.Length > 0 Then
                PathDB = nextP & nameDB
                If File.Exists(PathDB) Then Exit Function
            End If
        End If
        ' On failure both the returned path and the caller's nameDB become "".
        nameDB = ""
        PathDB = ""
    End Function
    '------------------------------------------------------------------------------------------------
    Function ExtractFromField(ByVal ptDB As String, ByVal tbl As String, ByVal fld As String) As String()
        ' Функция вычленяет из поля fld таблицы tbl базы данных ptDB множество статей
        Dim da As OleDbDataAdapter                                        ' Посредник
        Dim ds As DataSet                                                 ' Набор данных
        Dim tStr As String = ""                                           ' Текст списка классов из таблицы пользователей
        strConn = STR_CONN & ptDB & STR_CONN_END                        ' Строка подключения
        cn = New OleDbConnection(strConn)                                 ' Нить подключения
        cn.Open()                                                         ' Открыть базу
        Dim row As DataRow
        ' fld and tbl are spliced into the query text, so they must be valid Jet names.
        sSQL = _
 "SELECT DISTINCT " & fld & " FROM " & tbl & " ORDER BY " & fld & ";"      ' Строка запроса
        da = New OleDbDataAdapter(sSQL, cn)
        ds = New DataSet                                                  ' Создать объект DataSet
        da.Fill(ds, "REGISTRY")                                           ' Заполнить набор данных
        cn.Close()                                                        ' Закрыть базу
        With ds.Tables("REGISTRY")                                        ' Из набора данных получили таблицу
            For Each row In .Rows                                         ' Строки выборки
                ' Values are joined with five spaces and split back on the same separator. A value
                ' that itself holds five spaces comes back as several items.
                tStr = tStr & Space(5) & row(fld).ToString
            Next
        End With
        ' Trim drops the leading separator. With no rows the result is a one-element array holding
        ' "".
        ExtractFromField = Split(Trim(tStr), Space(5))                   ' Результат - множество
    End Function
    '------------------------------------------------------------------------------------------------
    Function ClassesList() As String()     ' Функция составления явной спецификации классификатора

        ' Составляем список номеров всех классов, внесенных в классификатор

        Dim slct() As String, row As DataRow
        Dim numCls, ptC, tCls As String
        Dim i As Integer
        ' A variable is passed because PathDB rewrites its ByRef argument.
        numCls = CLASSIFER             ' Так передаем в процедуру поиска БД
        ptC = PathDB(numCls)           ' Поиск БД классификатора
        If ptC.Length = 0 Then
            ' With no classifier, the result is a one-element array whose only element is Nothing.
            ClassesList = New String(0) {}  ' Выходят из процедуры - БД нет
            Exit Function
        End If
        strConn = STR_CONN & ptC & STR_CONN_END
        cn = New OleDbConnection(strConn)                                ' Нить подключения
        cn.Open()                                                         ' Открыть базу
        Dim dtbl As DataTable
        ' The "TABLE" restriction leaves out system tables and views.
        dtbl = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        cn.Close()                                                        ' Закрыть базу
        i = 0
        For Each row In dtbl.Rows
            tCls = row("TABLE_NAME").ToString               ' Текст строки
            ' Only two-character numeric table names count as class tables, e.g. "25".
            If tCls.Length = 2 Then                         ' Таблица с номером класса
                If IsNumeric(tCls) Then                     ' Есть цифровое значение
                    ReDim Preserve slct(i)
                    slct(i) = tCls
                    i += 1
                End If
            End If
        Next
        ' If no table qualifies, slct was never dimensioned and Nothing is returned.
        ClassesList = slct                                 ' Возвращаем составленный список
        dtbl = Nothing
    End Function
    '------------------------------------------------------------------------------------------------
    Function NaimClass(ByVal ptDB As String, ByVal cls As String) As String
        ' Функция поиска и возврата наименования класса классификатора
        Dim da As OleDbDataAdapter                                        ' Посредник
        Dim ds As DataSet                                                 ' Набор данных
        Dim dt As DataTable                                               ' Таблица
        strConn = STR_CONN & ptDB & STR_CONN_END
        cn = New OleDbConnection(strConn)                                ' Нить подключения
        cn.Open()                                                         ' Открыть базу
        sSQL = _
 "SELECT * FROM CLASSES WHERE CLASS_NUM=?;"      ' Строка запроса
        da = New OleDbDataAdapter(sSQL, cn)
        ' OLE DB binds "?" parameters by position, so the "@" name does not matter. A Nothing
        ' class is sent as "".
        da.SelectCommand.Parameters.AddWithValue("@CLASS_NUM", If(cls, ""))
        ds = New DataSet                                                  ' Создать объект DataSet
        da.Fill(ds, "CLASSES")                                             ' Заполнить набор данных
        cn.Close()                                                        ' Закрыть базу
        dt = ds.Tables("CLASSES")                                          ' Из набора данных получили таблицу
        ' If the class is absent, Rows(0) throws.
        NaimClass = dt.Rows(0).Item("CLASS_NAIM").ToString
        dt = Nothing
    End Function
    '------------------------------------------------------------------------------------------------
    Function FromSetts(ByVal ptDB As String, ByVal fld As String) As String
        ' Функция поиска и возврата информации поля fld таблицы SETTS базы ptDB
        ' для текущей ЭВМ
        strConn = STR_CONN & ptDB & STR_CONN_END
        Try
            cn = New OleDbConnection(strConn)
            cn.Open()
        Catch exc As Exception
            ' On a failed open the message is shown and End terminates the whole application.
            MessageBox.Show(exc.Message)
            End
        End Try
        Try
            sSQL = "SELECT " & fld & " FROM SETTS WHERE COMP=?;"
            da = New OleDbDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@COMP", If(ComputerName(), ""))
            ds = New DataSet                                                  ' Создать объект DataSet
            da.Fill(ds)                                                       ' Заполнить набор данных
        Finally
            cn.Close()                                                        ' Закрыть базу
        End Try
        dt = ds.Tables(0)                                                 ' Выбираем нужную таблицу
        ' A computer with no SETTS row reads as "". With several rows only the first counts.
        If dt.Rows.Count = 0 Then Return ""
        Return dt.Rows(0).Item(0).ToString
    End Function
    '------------------------------------------------------------------------------------------------
    Public Sub ToSetts(ByVal ptDB As String, ByVal fld As String, ByVal vlu As String)
        ' Процедура записи значения vlu в поле fld таблицы SETTS базы ptDB
        ' для текущей ЭВМ
        strConn = STR_CONN & ptDB & STR_CONN_END
        cn = New OleDbConnection(strConn)                                 ' Нить подключения
        cn.Open()                                                         ' Открыть базу
        Try
            sSQL = "SELECT * FROM SETTS WHERE COMP=?;"
            da = New OleDbDataAdapter
            da.SelectCommand = New OleDbCommand(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@COMP", If(ComputerName(), ""))
            ' The command builder generates the UPDATE and INSERT from this SELECT. Updating an
            ' existing row requires SETTS to have a primary key or unique column.
            cb = New OleDbCommandBuilder(da)
            cb.QuotePrefix = "["
            cb.QuoteSuffix = "]"
            ds = New DataSet                                                  ' Создать объект DataSet
            da.Fill(ds)                                                      ' Заполнить набор данных
            dt = ds.Tables(0)                                                ' Выбираем нужную таблицу
            ' Any row count other than one, including several, appends a new row for this computer.
            If dt.Rows.Count = 1 Then                                        ' Обновляем информацию
                row = dt.Rows(0)                                                 ' Строка
                row.BeginEdit()                                                  ' Начать редактировать строку
                row(fld) = vlu                                                    ' Основные данные заполнили
                row.EndEdit()                                                    ' Закончить редактировать строку
            Else
                row = dt.NewRow()                                                ' Объект новой строки
                dt.Rows.Add(row)                                                 ' Добавить строку
                row.BeginEdit()                                                  ' Начать редактировать строку
                row(fld) = vlu                                                   ' Основные данные заполнили
                row("COMP") = ComputerName()                                     ' Текущая ЭВМ
                row.EndEdit()                                                    ' Закончить редактировать строку
            End If
            da.Update(ds)                                                    ' Обновить источник данных
        Finally
            cn.Close()                                                       ' Закрыть базу
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------
    Function SubClass(ByVal ptDB As String, ByVal subCls As String) As String()

        ' Функция выбора подкласса из классификатора по названию подкласса
        Dim cls As String, br As Integer
        Dim rms(9) As String, row As DataRow
        Dim da As OleDbDataAdapter, ds As DataSet, dt As DataTable

        ' The first two characters name the class table, e.g. "25" from "253".
        cls = subCls.Substring(0, 2)                                     ' Номер класса
        strConn = STR_CONN & ptDB & STR_CONN_END                       ' Строка подключения

        cn = New OleDbConnection(strConn)                                ' Нить подключения

        cn.Open()                                                         ' Открыть базу

        ' This pattern keeps only subclass rows: one character followed by literal "xxx".
        sSQL = _
 "SELECT * FROM " & cls & " WHERE CODE LIKE '_xxx' ORDER BY CODE;"      ' Строка запроса

        da = New OleDbDataAdapter(sSQL, cn)
        ds = New DataSet                                                  ' Создать объект DataSet
        da.Fill(ds, cls)                                                  ' Заполнить набор данных
        cn.Close()                                                        ' Закрыть базу
        dt = ds.Tables(cls)                                               ' Из набора данных получили таблицу
        br = 0
        For Each row In dt.Rows                                           ' Строки выборки
            num = row.Item("CODE").ToString                               ' Код группы
            ' The first CODE character indexes the ten-slot result: row "3xxx" fills rms(3).
            ' Digits with no row stay Nothing, and a non-digit makes CInt throw.
            br = CInt(num.Substring(0, 1))
            rms(br) = row.Item("DEF").ToString                            ' Заполняем массив
        Next
        SubClass = rms                                 ' Результат - массив

    End Function
    '------------------------------------------------------------------------------------------------
    Function Groups(ByVal ptDB As String, ByVal subCls As String) As String()

        ' Функция выбора группы подкласса классификатора по названию группы

        Dim cls, br As String
        Dim rms(9) As String, row As DataRow
        Dim da As OleDbDataAdapter, ds As DataSet, dt As DataTable
        cls = subCls.Substring(0, 2)                                    ' Номер класса
        ' The third character of subCls is the subclass digit.
        br = subCls.Substring(2, 1)                                             ' Номер подкласса в классификация
        strConn = STR_CONN & ptDB & STR_CONN_END                          ' Строка подключения        

        cn = New OleDbConnection(strConn)                                ' Нить подключения

        cn.Open()                                                         ' Открыть базу

        sSQL = "SELECT * FROM " & cls _
            & " WHERE (CODE LIKE ?) AND " _
            & "(CODE NOT LIKE '_xxx') ORDER BY CODE;"                    ' Строка запроса

        da = New OleDbDataAdapter(sSQL, cn)
        ' For "253" the pattern is "3_xx". The NOT LIKE above drops the subclass row "3xxx", so
        ' row "34xx" fills rms(4).
        da.SelectCommand.Parameters.AddWithValue("@CODE", br & "_xx")
        ds = New DataSet                                                  ' Создать объект DataSet
        da.Fill(ds, cls)                                                  ' Заполнить набор данных
        cn.Close()                                                        ' Закрыть базу
        dt = ds.Tables(cls)                                               ' Из набора данных получили таблицу
        For Each row In dt.Rows                                           ' Строки выборки
            num = row.Item("CODE").ToString                               ' Код группы
            i = CInt(num.Substring(1, 1))
            rms(i) = row.Item("DEF").ToString                            ' Заполняем массив
        Next
        Groups = rms                                 ' Результат - массив
    End Function
    '------------------------------------------------------------------------------------------------
    Function SubGroups(ByVal ptDB As String, ByVal grps As String) As String()

        ' Функция выбора подгруппы классификатора по названию группы

        Dim CODE, cls, br As String
        Dim rms(9) As String, row As DataRow
        Dim da As OleDbDataAdapter, ds As DataSet, dt As DataTable
        Dim i As Integer
        cls = grps.Substring(0, 2)                                    ' Номер класса
        ' Characters three and four give the group, e.g. "34" from "2534".
        br = grps.Substring(2, 2)                                     ' Номер группы
        strConn = STR_CONN & ptDB & STR_CONN_END                   ' Строка подключения        

        cn = New OleDbConnection(strConn)                                ' Нить подключения

        cn.Open()                                                         ' Открыть базу

        sSQL = "SELECT * FROM " & cls _
            & " WHERE (CODE LIKE ?) AND " _
            & "(CODE NOT LIKE '__xx') AND" _
            & " (CODE NOT LIKE '_xxx') ORDER BY CODE;"                    ' Строка запроса

        da = New OleDbDataAdapter(sSQL, cn)
        ' For "2534" the pattern is "34_x". The exclusions drop "34xx" and "3xxx", so row "345x"
        ' fills rms(5).
        da.SelectCommand.Parameters.AddWithValue("@CODE", br & "_x")
        ds = New DataSet                                                  ' Создать объект DataSet
        da.Fill(ds, cls)                                                  ' Заполнить набор данных
        cn.Close()                                                        ' Закрыть базу
        dt = ds.Tables(cls)                                               ' Из набора данных получили таблицу
        For Each row In dt.Rows                                           ' Строки выборки
            CODE = row.Item("CODE").ToString                              ' Код группы
            i = CInt(CODE.Substring(2, 1))
            rms(i) = row.Item("DEF").ToString                            ' Заполняем массив
        Next
        SubGroups = rms                                 ' Результат - массив

    End Function
    '------------------------------------------------------------------------------------------------
    Function Types(ByVal ptDB As String, ByVal subGrps As String) As String()

        ' Функция выбора типового размера подгруппы классификатора по её названию

        Dim CODE, cls, br As String
        Dim rms(9) As String, row As DataRow
        Dim da As OleDbDataAdapter, ds As DataSet, dt As DataTable
        Dim i As Integer
        cls = subGrps.Substring(0, 2)                                ' Номер класса
        ' Characters three to five give the subgroup, e.g. "345" from "25345".
        br = subGrps.Substring(2, 3)                        ' Номер подгруппы
        strConn = STR_CONN & ptDB & STR_CONN_END         ' Строка подключения        

        cn = New OleDbConnection(strConn)                                ' Нить подключения

        cn.Open()                                                         ' Открыть базу

        sSQL = "SELECT * FROM " & cls _
            & " WHERE (CODE LIKE ?) AND " _
            & "(CODE NOT LIKE '___x') ORDER BY CODE;"                    ' Строка запроса

        da = New OleDbDataAdapter(sSQL, cn)
        ' For "25345" the pattern is "345_". The NOT LIKE drops the subgroup row "345x", so row
        ' "3452" fills rms(2).
        da.SelectCommand.Parameters.AddWithValue("@CODE", br & "_")
        ds = New DataSet                                                  ' Создать объект DataSet
        da.Fill(ds, cls)                                                  ' Заполнить набор данных
        cn.Close()                                                        ' Закрыть базу
        dt = ds.Tables(cls)                                               ' Из набора данных получили таблицу
        For Each row In dt.Rows                                           ' Строки выборки
            CODE = row.Item("CODE").ToString                              ' Код группы
            i = CInt(CODE.Substring(3, 1))
            rms(i) = row.Item("DEF").ToString                            ' Заполняем массив
        Next
        Types = rms                                 ' Результат - массив
    End Function
    '------------------------------------------------------------------------------------------------
    Public Sub ClassiferEdit(ByVal sCode As String, ByVal sDesc As String)
        ' Процедура записи описания sDesc в строку кода sCode классификатора:
        ' "253" - таблица 25, CODE "3xxx"; "253452" - таблица 25, CODE "3452"
        Dim cls, sRow, ptC As String
        ptC = CLASSIFER                                                  ' Так передаем в процедуру поиска БД
        ptC = PathDB(ptC)                                                ' Поиск БД классификатора
        If ptC.Length = 0 Then Exit Sub
        cls = sCode.Substring(0, 2)                                      ' Номер класса
        sRow = sCode.Substring(2).PadRight(4, "x"c)                      ' Код строки
        strConn = STR_CONN & ptC & STR_CONN_END
        cn = New OleDbConnection(strConn)                                ' Нить подключения
        cn.Open()                                                         ' Открыть базу
        Try
            sSQL = "SELECT * FROM " & cls & " WHERE CODE=?;"
            da = New OleDbDataAdapter
            da.SelectCommand = New OleDbCommand(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@CODE", sRow)
            cb = New OleDbCommandBuilder(da)
            cb.QuotePrefix = "["
            cb.QuoteSuffix = "]"
            ds = New DataSet                                                  ' Создать объект DataSet
            da.Fill(ds)                                                      ' Заполнить набор данных
            dt = ds.Tables(0)                                                ' Выбираем нужную таблицу
            If dt.Rows.Count = 0 Then                                        ' Строки нет - добавляем
                row = dt.NewRow()
                row("CODE") = sRow
                dt.Rows.Add(row)
            Else
                row = dt.Rows(0)
            End If
            row("DEF") = sDesc                                               ' Описание
            da.Update(ds)                                                    ' Обновить источник данных
        Finally
            cn.Close()                                                       ' Закрыть базу
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------
    Function RegNumber(ByVal sInde As String, ByVal sFirm As String, ByVal sCode As String, _
                      ByVal sNaim As String, ByVal sDesi As String, ByVal sDate As String, _
                      ByVal sComp As String, ByVal sUser As String, ByVal sPrim As String) As String
        ' Процедура нумерации и записи в базик сведений о новом документе

        Dim cb As OleDbCommandBuilder             ' Строитель запросов
        Dim da As OleDbDataAdapter                ' Посредник
        Dim ds As DataSet                         ' Набор данных
        Dim dt As DataTable                       ' Набор таблиц
        Dim row As DataRow                        ' Строка таблицы
        Dim sNumb As String = ""                  ' Разъединенная строка регномера
        Dim intNumb As Integer                    ' Целочисленное значение регномера
        Dim ptDB As String = ""

        ' Passing an empty name selects the default search: the test database first, then the
        ' working one.
        Dim ptBase As String = PathDB(ptDB)   ' Путь к базе
        If ptBase.Length = 0 Then
            RegNumber = ""
            Exit Function
        End If
        strConn = STR_CONN & ptBase & STR_CONN_END    ' Строка подключения        
        cn = New OleDbConnection(strConn)                                ' Нить подключения
        cn.Open()                                                        ' Открыть базу
        Try
            '-----------------------------------------------------------------------
            ' Поиск максимального значения регномера
            '-----------------------------------------------------------------------
            sSQL = "SELECT MAX(NUMB) FROM REGISTRY WHERE CODE=?;"  ' Строка запроса
            ' Numbers are counted separately for each classifier code.
            da = New OleDbDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@CODE", If(sCode, ""))
            ds = New DataSet                                    ' Создать объект DataSet
            da.Fill(ds, "MaxRegNum")
            dt = ds.Tables("MaxRegNum")
            Try
                sNumb = dt.Rows(0).Item(0).ToString  ' Строковое значение максимального регномера
                ' With no rows for this code, MAX gives Null, which becomes "", and CInt then throws.
                ' The same happens for any non-numeric maximum.
                intNumb = CInt(sNumb)                ' В число
                intNumb += 1                         ' Увеличиваем на единицу
                sNumb = intNumb.ToString             ' Опять строка
                ' Выравнивание нулями
                Select Case sNumb.Length
                    ' Padding to three digits: 7 becomes "007" and 42 becomes "042". Values of 1000
                    ' and above stay unpadded.
                    Case 1 : sNumb = "00" & sNumb
                    Case 2 : sNumb = "0" & sNumb
                End Select
            Catch exc As Exception
                ' Any failure above restarts numbering for this code at "001".
                sNumb = "001"                     ' Первый номер - в базике нет документов
            End Try
            '-----------------------------------------------------------------------
            ' Создание основных данных - данных о строке таблицы REGISTRY
            '-----------------------------------------------------------------------
            da = New OleDbDataAdapter
            ' All of REGISTRY is loaded so the adapter knows the table schema for the command builder.
            ' Only the added row is written back.
            da.SelectCommand = New OleDbCommand("SELECT * FROM REGISTRY", cn)
            cb = New OleDbCommandBuilder(da)
            ' Brackets quote every column name, including USER and DATA.
            cb.QuotePrefix = "["
            cb.QuoteSuffix = "]"

            ds = New DataSet                                         ' Создать объект DataSet
            da.Fill(ds)                                              ' Заполнить набор данных
            dt = ds.Tables(0)                                        ' Выбираем нужную таблицу

            row = dt.NewRow()        ' Объект новой строки
            ' The row is added before it is filled, so it stays in the Added state and Update turns it
            ' into an INSERT.
            dt.Rows.Add(row)         ' Добавить строку

            row.BeginEdit()          ' Начать редактировать строку
            row("INDE") = sInde
            row("FIRM") = sFirm
            row("CODE") = sCode
            row("NUMB") = sNumb
            row("NAIM") = sNaim
            row("DESI") = sDesi
            row("DATA") = sDate
            row("PRIM") = sPrim
            row("COMP") = sComp
            row("USER") = sUser
            row.EndEdit()           ' Закончить редактировать строку

            ' Only rows in the Added state produce commands here, so exactly one INSERT is sent.
            da.Update(ds)           ' Обновить источник данных
            '-----------------------------------------------------------------------
            ' Смотрим - заполнилось ли поле регномер у данной строки
            '-----------------------------------------------------------------------
            sSQL = "SELECT MAX(NUMB) FROM REGISTRY WHERE CODE=?;"  ' Строка запроса
            da = New OleDbDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@CODE", If(sCode, ""))
            ' The maximum is read back after the insert and returned instead of sNumb.
            da.Fill(ds, "MaxRegNum")
        Finally
            cn.Close()
        End Try
        dt = ds.Tables("MaxRegNum")
        Try
            RegNumber = dt.Rows(0).Item(0).ToString
        Catch ex As Exception
            ' If the read-back fails, the message is shown and the function returns Nothing, not
            ' "".
            MessageBox.Show(ex.Message)
        End Try
        cn = Nothing        ' Освобождаем ресурсы
    End Function


End Module
