Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainWindowTests

    ''' <summary>
    ''' Fills every field that registration needs, with a valid six-digit code, so btnReg starts
    ''' enabled.
    ''' </summary>
    Private Shared Function Filled() As frmRegistrar
        Dim f As New frmRegistrar
        f.Show()
        f.txtInde.Text = "ПР-1"
        f.txtNaim.Text = "Вал"
        f.txtDesi.Text = "Иванов"
        f.txtCode.Text = "253452"
        Return f
    End Function

    <Fact>
    Public Sub Main_StartsWithOrganisationAndSavedSurname_AndВыходEndsIt()
        Db.Fresh()
        ' A SETTS row keyed by this machine's name is the saved surname that startup is expected
        ' to restore.
        Db.Exec(Db.BazaFile, "INSERT INTO SETTS VALUES ('" & Environment.MachineName & "', 'Петров')")
        Dim firm As String = "", desi As String = ""
        Db.WhenIdle(Sub()
                        Dim f As frmRegistrar = Db.OpenForm(Of frmRegistrar)()
                        firm = f.txtFirm.Text
                        desi = f.txtDesi.Text
                        f.itmExit.PerformClick()
                    End Sub)
        ' Main runs the program's own message loop; the queued action reads the fields and exits
        ' from inside it, so Main returns.
        frmRegistrar.Main()
        Db.Done()
        Assert.Equal("АБВГ", firm)
        Assert.Equal("Петров", desi)
        ' After exit no main window may remain open.
        Assert.Null(Db.OpenForm(Of frmRegistrar)())
    End Sub

    <Fact>
    Public Sub Register_NumbersStoresCopiesAndSnovaResets()
        Db.Fresh()
        Using f As frmRegistrar = Filled()
            Assert.True(f.btnReg.Enabled)
            f.btnReg.PerformClick()
            Assert.Equal("001", f.txtRegNum.Text)
            Assert.Equal("Снова", f.btnReg.Text)
            ' The clipboard gets the designation (organisation, code and number joined by dots),
            ' five spaces, then the name.
            Assert.Equal("АБВГ.253452.001     Вал", Clipboard.GetText())
            Assert.Equal("Иванов", Db.Scalar(Db.BazaFile, "SELECT DESI FROM REGISTRY WHERE CODE='253452' AND NUMB='001'"))
            Assert.Equal(1, CType(f.grdRegis.DataSource, DataSet).Tables(0).Rows.Count)
            ' Each registration leaves a backup copy of the database in folder 111 beside the exe,
            ' named from today's date, the designation and the machine name.
            Dim copy As String = Path.Combine(Db.Here, "111", Today & "_АБВГ.253452.001_" & Environment.MachineName & ".mdb")
            Assert.Equal(1L, Db.Scalar(copy, "SELECT COUNT(*) FROM REGISTRY"))
            ' The second click, now labelled Снова, only resets the form: the number goes back to
            ' XXX and the label to Регистрировать.
            f.btnReg.PerformClick()
            Assert.Equal("XXX", f.txtRegNum.Text)
            Assert.Equal("Регистрировать", f.btnReg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Register_NeedsSixDigitCodeAndRequiredFields()
        Db.Fresh()
        Using f As frmRegistrar = Filled()
            f.txtCode.Text = "25345"
            ' A code shorter than six characters or holding a non-digit turns red and disables
            ' registration.
            Assert.Equal(Color.Red, f.txtCode.ForeColor)
            Assert.False(f.btnReg.Enabled)
            f.txtCode.Text = "25345A"
            Assert.Equal(Color.Red, f.txtCode.ForeColor)
            Assert.False(f.btnReg.Enabled)
            f.txtCode.Text = "253452"
            ' A valid code returns to the system text colour, which is compared by name because it
            ' is a system colour.
            Assert.Equal("WindowText", f.txtCode.ForeColor.Name)
            Assert.True(f.btnReg.Enabled)
            ' Clearing any required field, here the surname, disables the button again.
            f.txtDesi.Text = ""
            Assert.False(f.btnReg.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterButton_ShowsAndHidesTheGridOfDesignations()
        Db.Fresh()
        Db.Exec(Db.BazaFile, "INSERT INTO REGISTRY (INDE, FIRM, CODE, NUMB, NAIM, DESI, DATA) " &
                "VALUES ('ПР-1', 'АБВГ', '253452', '007', 'Вал', 'Иванов', '01.12.2026')")
        Using f As New frmRegistrar
            f.Show()
            f.btnRegi.PerformClick()
            ' Showing the grid enlarges the form to 326 pixels; the second click shrinks it back
            ' to 160.
            Assert.Equal(326, f.Height)
            Dim t As DataTable = CType(f.grdRegis.DataSource, DataSet).Tables(0)
            Assert.Equal({"Проект", "Обозначение", "Наименование", "Фамилия", "Дата", "Примечание"},
                         t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            ' The designation column joins organisation, code and number with dots, as on the
            ' clipboard.
            Assert.Equal("АБВГ.253452.007", t.Rows(0)("Обозначение"))
            f.btnRegi.PerformClick()
            Assert.Equal(160, f.Height)
        End Using
    End Sub

    <Fact>
    Public Sub Focus_LaysPickListOverTheField_AndTheChoiceGoesIn()
        Db.Fresh()
        Db.Exec(Db.BazaFile, "INSERT INTO REGISTRY (NAIM) VALUES ('Ось')")
        Using f As New frmRegistrar
            f.Show()
            f.txtNaim.Focus()
            ' Focusing a field lays the pick list over it at the same top, listing values already
            ' stored for that field.
            Assert.True(f.cmbFloat.Visible)
            Assert.Equal(f.txtNaim.Top, f.cmbFloat.Top)
            ' Choosing an entry copies its text into the field under the list.
            f.cmbFloat.SelectedIndex = 0
            Assert.Equal("Ось", f.txtNaim.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AutoSurname_SavesOnLeave_AndTheNextStartRestoresIt()
        Db.Fresh()
        Using f As New frmRegistrar
            f.Show()
            ' This menu item turns on automatic surname saving, which takes effect when focus
            ' leaves the surname box.
            f.itmDesi.PerformClick()
            f.txtDesi.Focus()
            f.txtDesi.Text = "Сидоров"
            ' Leaving the box stores the surname for this machine, so a new window created next
            ' restores it.
            f.txtPrim.Focus()
        End Using
        Using f As New frmRegistrar
            f.Show()
            Assert.Equal("Сидоров", f.txtDesi.Text)
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsTheTitle()
        Db.Fresh()
        Dim title As String = ""
        Using f As New frmRegistrar
            f.Show()
            Db.WhenIdle(Sub()
                            Dim about As frmAbout = Db.OpenForm(Of frmAbout)()
                            title = about.lblTitle.Text
                            about.btnOK.PerformClick()
                        End Sub)
            f.itmAbout.PerformClick()
            Db.Done()
        End Using
        Assert.Equal("Регистратор ЕСКД 3.2", title)
    End Sub

    <Fact>
    Public Sub Manual_IsFoundWhereViewManualLooks()
        ' PathDB is given the manual's name, so this is the same search ViewManual makes; the file
        ' is expected in DATA and to be RTF.
        Dim found As String = PathDB(MANUAL_DOC)
        Assert.EndsWith("DATA\" & MANUAL_DOC, found)
        Assert.StartsWith("{\rtf1", File.ReadAllText(found))
    End Sub

End Class
