Imports System.IO

Public Class WorkWithDBTests

    <Fact>
    Public Sub DBLocationFromINI_ReadsRegistrarSection()
        ' Another section holding the same key must be ignored, and spaces around the key and its
        ' value are allowed.
        File.WriteAllText(Path.Combine(Db.Here, REGISTRAR_INI),
                          "[Other]" & vbCrLf & "DBLocation=wrong" & vbCrLf & vbCrLf &
                          "[Registrar]" & vbCrLf & "Name=x" & vbCrLf & " DBLocation = \\srv\reg\DATABASE.mdb" & vbCrLf)
        ' The value is trimmed on both sides of the equals sign, and its backslashes are kept as
        ' written.
        Assert.Equal("\\srv\reg\DATABASE.mdb", sDBLocationFromINI(REGISTRAR_INI))
    End Sub

    <Fact>
    Public Sub PathDB_TakesBazaThenDatabaseBesideTheExe_ThenDatabaseInDATA()
        Dim data As String = Path.Combine(Db.Here, "..", "DATA")
        Dim beside As String = Path.Combine(Db.Here, DATABASE)
        Dim name As String = ""
        Try
            Db.Fresh()
            ' With both files beside the exe, BAZA wins, and the ByRef name receives the file
            ' chosen.
            File.Copy(Db.BazaFile, beside, True)
            Assert.Equal(Db.Here & "\" & BAZA, PathDB(name))
            Assert.Equal(BAZA, name)

            File.Delete(Db.BazaFile)
            name = ""
            ' Once BAZA is gone, DATABASE beside the exe is the next choice.
            Assert.Equal(Db.Here & "\" & DATABASE, PathDB(name))

            Directory.CreateDirectory(data)
            File.Move(beside, Path.Combine(data, DATABASE))
            File.Copy(Path.Combine(data, DATABASE), Path.Combine(data, BAZA))
            name = ""
            ' In DATA, DATABASE is taken even though BAZA is there too.
            Assert.Equal(Db.Here & "\..\DATA\" & DATABASE, PathDB(name))
            Assert.Equal(DATABASE, name)

            File.Delete(Path.Combine(data, DATABASE))
            name = ""
            ' Only DATABASE is searched for in DATA, so the BAZA left there is not found and both
            ' the path and the name come back empty.
            Assert.Equal("", PathDB(name))
            Assert.Equal("", name)
        Finally
            ' The DATA folder and the copy beside the exe are removed even when an assertion
            ' fails, so later tests start without them.
            If Directory.Exists(data) Then Directory.Delete(data, True)
            File.Delete(beside)
        End Try
    End Sub

    <Fact>
    Public Sub RegNumber_CountsEachCodeApartWithThreeDigits()
        Db.Fresh()
        Db.Exec(Db.BazaFile, "INSERT INTO REGISTRY (CODE, NUMB) VALUES ('253452', '041')")
        ' Numbers count up separately for each code and are padded to three digits: 041 becomes
        ' 042, and a code not seen before starts at 001.
        Assert.Equal("042", RegNumber("ПР-1", "АБВГ", "253452", "Вал", "Иванов", "01.12.2026", "PC", "user", ""))
        Assert.Equal("001", RegNumber("ПР-1", "АБВГ", "253451", "Ось", "Иванов", "01.12.2026", "PC", "user", ""))
        Assert.Equal("002", RegNumber("ПР-1", "АБВГ", "253451", "Ось", "Иванов", "01.12.2026", "PC", "user", ""))
        ' One seeded row plus three registrations makes four.
        Assert.Equal(4L, Db.Scalar(Db.BazaFile, "SELECT COUNT(*) FROM REGISTRY"))
    End Sub

    <Fact>
    Public Sub ToSetts_AddsTheComputersRowThenUpdatesIt()
        Db.Fresh()
        Db.Exec(Db.BazaFile, "INSERT INTO SETTS VALUES ('OTHER-PC', 'Петров')")
        ' The first call adds a row for this computer and the second updates it, leaving the other
        ' computer's row as it was.
        ToSetts(Db.BazaFile, "REG_DESI", "Иванов")
        ToSetts(Db.BazaFile, "REG_DESI", "Сидоров")
        Assert.Equal(2L, Db.Scalar(Db.BazaFile, "SELECT COUNT(*) FROM SETTS"))
        Assert.Equal("Сидоров", FromSetts(Db.BazaFile, "REG_DESI"))
        Assert.Equal("Петров", Db.Scalar(Db.BazaFile, "SELECT REG_DESI FROM SETTS WHERE COMP='OTHER-PC'"))
    End Sub

    <Fact>
    Public Sub ExtractFromField_GivesDistinctSortedValues()
        Db.Fresh()
        ' An empty table still yields one empty string, not an empty array.
        Assert.Equal({""}, ExtractFromField(Db.BazaFile, "REGISTRY", "NAIM"))
        Db.Exec(Db.BazaFile, "INSERT INTO REGISTRY (NAIM) VALUES ('Ось'), ('Вал'), ('Ось')")
        ' The repeated value appears once, and the results are sorted.
        Assert.Equal({"Вал", "Ось"}, ExtractFromField(Db.BazaFile, "REGISTRY", "NAIM"))
    End Sub

End Class
