' Registers new designations in a designation register held in a database file whose path comes
' from PathDB, and shows that register in a grid. Loading the form fixes the firm code, restores
' the saved designer surname and collapses the form to its short height. Editing the project,
' name, surname or classification-code fields reruns ButonRegIsEnabled, which resets the
' registration state and re-checks whether registering is allowed. Hovering over or focusing a
' field lays the shared combo box cmbFloat over it, filled with earlier values of the matching
' REGISTRY column, and cmbFloat_TextChanged copies the chosen text back to the field at that spot.
' Registering gets a number from RegNumber, puts the designation on the clipboard, reloads the
' grid and copies the database file into a backup folder.
Imports System.Data.OleDb
Imports System.IO
Imports Registrar.Common
Imports Registrar.API
Imports Registrar.WorkWithDB
Public Class frmRegistrar

    ''' <summary>
    ''' Form heights: FRM_H1 is the collapsed layout without the register grid and FRM_H2 the
    ''' expanded one; itmRegi_Click switches between them.
    ''' </summary>
    Const FRM_H1 As Single = 160
    Const FRM_H2 As Single = 326

    ''' <summary>
    ''' Database path from the latest PathDB call; the handlers set it again before each use instead
    ''' of keeping the value from load.
    ''' </summary>
    Private ptDB As String

    ''' <summary>
    ''' Loop variable of cmbFloat_TextChanged, declared at class level; no other shown code reads
    ''' it.
    ''' </summary>
    Private ctrl As Control

    ''' <summary>
    ''' STAThread is needed because the form uses the clipboard, which Windows Forms allows only on
    ''' a single-threaded apartment thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmRegistrar)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Sub frmRegistrar_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim strNameDB As String = ""
        ' PathDB is called with an empty name, and an empty result means the register could not be
        ' reached.
        Dim strDB As String = PathDB(strNameDB)

        With Me
            .Height = FRM_H1
            .CenterToScreen()
            .Text = TI
        End With

        If strDB.Length = 0 Then
            MessageBox.Show("Соединение с реестром обозначений не установлено", TI, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Application.Exit()
            ' Exit only asks the message loop to stop; End keeps Load from going on without a register.
            End
        End If

        ' InStr with text comparison does a case-insensitive substring search in the comma list,
        ' so a computer name that is part of a listed name also matches; matching machines get the
        ' first firm code, all others the second.
        If InStr("WORKSTATION-1, WORKSTATION-2", ComputerName(), CompareMethod.Text) > 0 Then
            Me.txtFirm.Text = "ЕСНА"
        Else
            Me.txtFirm.Text = "АБВГ"
        End If
        ' btnReg_Click reads the firm code from WorkWithDB.firmCode, not from the text box, so
        ' this assignment must happen before any registration.
        WorkWithDB.firmCode = Me.txtFirm.Text

        ' Restores the surname from the REG_DESI setting, which txtDesi_Leave writes when the
        ' surname is fixed.
        Me.txtDesi.Text = WorkWithDB.FromSetts(strDB, "REG_DESI")
        ' The history combo stays hidden until a field is hovered, and registering stays disabled
        ' until ButonRegIsEnabled passes.
        Me.cmbFloat.Visible = False
        Me.btnReg.Enabled = False

        Dim tips As New ToolTip()

        tips.AutoPopDelay = 3000
        tips.InitialDelay = 500
        tips.ReshowDelay = 500
        tips.ShowAlways = True

        tips.SetToolTip(Me.lblInde, "Различительный индекс проекта")
        tips.SetToolTip(Me.lblNaim, "Наименование изделия")
        tips.SetToolTip(Me.lblDesi, "Фамилия лица, присваивающего регистрационный номер")
        tips.SetToolTip(Me.lblPrim, "Примечание (как правило, не заполняется)")
        tips.SetToolTip(Me.txtFirm, "Код организации-разработчика")
        tips.SetToolTip(Me.txtCode, "Код классификационной характеристики")
        tips.SetToolTip(Me.txtRegNum, "Регистрационный номер")
        tips.SetToolTip(Me.btnReg, "Регистрация")
        tips.SetToolTip(Me.btnRegi, "Реестр")

    End Sub

    Protected Sub itmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmExit.Click
        Application.Exit()
    End Sub

    Protected Sub itmView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmView.Click
    End Sub

    Protected Sub itmRegi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmRegi.Click
        ' Checked means the grid is on show: a checked item collapses the form, an unchecked one
        ' expands it and reloads the grid, and only then is the flag flipped, so each opening
        ' shows registrations made since the last one.
        With itmRegi
            If .Checked Then
                Me.Height = FRM_H1
            Else
                Me.Height = FRM_H2

                FillingGrid()
            End If
            .Checked = Not .Checked
        End With

    End Sub

    Protected Sub itmClassifer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmClassifer.Click
        ' The classifier database must be reachable before its dialog opens; otherwise the code
        ' field is left as it is.
        Me.ptDB = PathDB(CLASSIFER)
        If ptDB.Length = 0 Then
            MessageBox.Show("Классификатор ЕСКД не доступен", TI, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frmClassifer As New frmClassifer
        frmClassifer.ShowDialog()

        ' After the modal classifier dialog closes, the code is read from the clipboard text; with
        ' no text there the field is cleared, and either change reruns ButonRegIsEnabled through
        ' TextChanged.
        Dim objData As IDataObject
        objData = Clipboard.GetDataObject()
        ' проверяем тип объекта Clipboard 
        If objData.GetDataPresent(DataFormats.Text) Then
            ' Получаем объект с данными на нужном языке 
            Me.txtCode.Text = CType(objData.GetData(DataFormats.Text), String)
        Else
            Me.txtCode.Text = ""
        End If

    End Sub

    Private Sub itmSett_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles itmSett.Popup
    End Sub

    Protected Sub itmDesi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDesi.Click
        ' A checked item fixes the surname: the Info background marks it, hover and focus no
        ' longer open the history combo, and leaving the field saves it to the settings.
        With itmDesi
            .Checked = Not .Checked
            If .Checked Then
                Me.txtDesi.BackColor = Color.FromName("Info")
            Else
                Me.txtDesi.BackColor = Color.FromName("Window")
            End If
        End With
    End Sub

    Protected Sub itmManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles itmManual.Click
        Call Common.ViewManual()
    End Sub

    Protected Sub itmAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles itmAbout.Click
        Dim frmAbout As New frmAbout
        frmAbout.ShowDialog()
    End Sub

#Region " События мыши "

    '
    ' Проект
    '
    Private Sub txtInde_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInde.MouseHover
        Call TheMouseHover(Me.txtInde)
    End Sub

    Private Sub txtInde_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInde.GotFocus
        Call TheMouseHover(Me.txtInde)
    End Sub

    Private Sub txtInde_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInde.TextChanged
        Call ButonRegIsEnabled()
    End Sub


    '
    ' Наименование
    '
    Private Sub txtNaim_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNaim.MouseHover
        Call TheMouseHover(Me.txtNaim)
    End Sub

    Private Sub txtNaim_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNaim.GotFocus
        Call TheMouseHover(Me.txtNaim)
    End Sub

    Private Sub txtNaim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNaim.TextChanged
        Call ButonRegIsEnabled()
    End Sub


    '
    ' Фамилия разработчика
    '
    Private Sub txtDesi_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesi.MouseHover
        ' While the surname is fixed the combo is not shown, so history values cannot replace it.
        If Me.itmDesi.Checked Then Exit Sub
        Call TheMouseHover(Me.txtDesi)
    End Sub

    Private Sub txtDesi_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesi.GotFocus
        If Me.itmDesi.Checked Then Exit Sub
        Call TheMouseHover(Me.txtDesi)
    End Sub

    ''' <summary>
    ''' Saves only non-empty text and only while the surname is fixed; in every other case leaving
    ''' the field stores nothing.
    ''' </summary>
    Private Sub txtDesi_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesi.Leave
        'Не пустая строка?
        If Me.txtDesi.Text.Length = 0 Then Exit Sub

        ' Фамилия разработчика фиксирована?
        If Me.itmDesi.Checked Then
            Me.ptDB = PathDB("")

            'Сохраняем фамилию в настройках
            WorkWithDB.ToSetts(Me.ptDB, "REG_DESI", Me.txtDesi.Text)
        End If

    End Sub

    Private Sub txtDesi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesi.TextChanged
        Call ButonRegIsEnabled()
    End Sub


    '
    ' Примечание
    '
    Private Sub txtPrim_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrim.MouseHover
        Call TheMouseHover(Me.txtPrim)
    End Sub

    Private Sub txtPrim_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrim.GotFocus
        Call TheMouseHover(Me.txtPrim)
    End Sub


    '
    ' Классификационная характеристика
    '
    Private Sub txtCode_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus
        Call TheMouseHover(Me.txtCode)
    End Sub

#End Region

    '
    ' Чтение из таблицы
    '
    Private Sub cmbFloat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFloat.TextChanged

        With Me.cmbFloat
            ' The target field is found by position alone, because TheMouseHover placed the combo
            ' at the hovered field's Left and Top; any other control at exactly that spot would
            ' also get the text.
            For Each ctrl In Me.Controls
                If ctrl.Left = .Left AndAlso ctrl.Top = .Top Then
                    ctrl.Text = .Text
                End If
            Next

        End With

    End Sub

    Private Sub cmbFloat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFloat.Leave
        ' Hides the combo once focus moves off it, so the field beneath is visible again.
        Me.cmbFloat.Visible = False
        Cursor.Show()
    End Sub

    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        Call ButonRegIsEnabled()
    End Sub

    '
    ' Регистрация
    '
    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click

        ' Red text is how ButonRegIsEnabled marks an invalid code; Like "Red" matches only the
        ' exact colour name that Color.Red carries.
        If Me.txtCode.ForeColor.Name Like "Red" Then Exit Sub

        Dim firm As String = WorkWithDB.firmCode
        Dim code As String = Me.txtCode.Text
        Dim inde As String = Me.txtInde.Text
        Dim naim As String = Me.txtNaim.Text
        Dim desi As String = Me.txtDesi.Text
        Dim prim As String = Me.txtPrim.Text

        Dim data As Object
        Dim numb As String
        Dim machine As String

        ' Today's date goes to RegNumber and also becomes part of the backup file name.
        data = Today
        machine = ComputerName()

        Dim user As String = UserName()

        ' The caption acts as a two-state switch: "Регистрировать" registers and "Снова" resets
        ' the number display; ButonRegIsEnabled also sets it back to "Регистрировать" whenever a
        ' field changes.
        If btnReg.Text = "Регистрировать" Then

            btnReg.Text = "Снова"

            'регистрация
            With Me.txtRegNum
                ' The full designation is firm.code.number; for example, firm "АБВГ", code
                ' "123456" and number "001" give "АБВГ.123456.001".
                .Text = RegNumber(inde, firm, code, naim, desi, data, machine, user, prim)
                .Enabled = True
                numb = firm & "." & code & "." & .Text

                Dim regName As String
                ' The clipboard gets the designation, five spaces and the name; passing True keeps
                ' the data on the clipboard after the program exits.
                regName = numb & "".PadRight(5) & naim
                Clipboard.SetDataObject(regName, True)

                ' The grid is reloaded so the new entry shows up right away.
                Call FillingGrid()

            End With

            ' Копия реестра
            Dim SourceFile As String
            Dim TargetDirectory As String
            Dim TargetFileName As String

            SourceFile = ""
            Me.ptDB = PathDB(SourceFile)
            If ptDB.Length > 0 Then
                ' Имя папки
                TargetDirectory = ptDB.Replace(SourceFile, "") + "111"

                '
                ' Если папки нет, создаем новую
                '
                If Not System.IO.Directory.Exists(TargetDirectory) Then
                    System.IO.Directory.CreateDirectory(TargetDirectory)
                End If

                ' Checked again because creating the folder can fail without the folder being
                ' there.
                If System.IO.Directory.Exists(TargetDirectory) Then
                    '
                    ' Имя файла
                    '
                    TargetFileName = TargetDirectory + "\" & data & "_" & numb & "_" & machine & ".mdb"
                    '
                    ' Копируем файл
                    '
                    System.IO.File.Copy(ptDB, TargetFileName)
                Else
                    MessageBox.Show("Папка для создания резервной копии реестра не доступна", TI, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show("Папка для создания резервной копии реестра не доступна", TI, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        ElseIf btnReg.Text = "Снова" Then
            ' очистка
            With Me.txtRegNum
                ' Resets the number display to its placeholder, ready for a new registration.
                .Text = "XXX"
                .Enabled = False
            End With
            Me.btnReg.Text = "Регистрировать"
        End If

    End Sub

    Private Sub btnRegi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegi.Click
        ' The button and the menu item share one toggle, so both keep the same Checked state and
        ' form height.
        Call itmRegi_Click(sender, e)
    End Sub

#Region " Methods "

    ' проверка focus
    Private Sub TheMouseHover(ByRef txtCntr As Control)

        Dim arrTemp() As String
        Dim lbFirst As Integer

        ' Picks the REGISTRY column from the control's name, and each branch fetches the database
        ' path again first.
        Select Case txtCntr.Name
            Case "txtInde"
                Me.ptDB = PathDB("")
                ' чтение проекта из таблицы
                arrTemp = WorkWithDB.ExtractFromField(ptDB, "REGISTRY", "INDE")
            Case "txtNaim"
                Me.ptDB = PathDB("")
                ' чтение наименования
                arrTemp = WorkWithDB.ExtractFromField(ptDB, "REGISTRY", "NAIM")
            Case "txtDesi"
                Me.ptDB = PathDB("")
                ' чтение фамилии
                arrTemp = WorkWithDB.ExtractFromField(ptDB, "REGISTRY", "DESI")
            Case "txtPrim"
                Me.ptDB = PathDB("")
                ' чтение примечаний
                arrTemp = WorkWithDB.ExtractFromField(ptDB, "REGISTRY", "PRIM")
            Case "txtCode"
                Me.ptDB = PathDB("")
                'Чтение классиф. характеристик
                arrTemp = WorkWithDB.ExtractFromField(ptDB, "REGISTRY", "CODE")
        End Select

        ' The combo is refilled on every hover, then laid exactly over the field with the field's
        ' text and focused; its TabIndex puts it straight after the field in tab order.
        Me.cmbFloat.Items.Clear()
        For lbFirst = 0 To UBound(arrTemp)
            Me.cmbFloat.Items.Add(arrTemp(lbFirst))
        Next
        With Me.cmbFloat
            .Width = txtCntr.Width
            .Top = txtCntr.Top
            .Left = txtCntr.Left
            .Text = txtCntr.Text
            .Visible = True
            .BringToFront()
            .Focus()
            .TabIndex = txtCntr.TabIndex + 1
        End With

    End Sub

    Private Sub FillingGrid()
        'с индексОм, без кода и номера
        Dim strName As String
        Dim strHead As String

        Dim column As DataColumn

        Dim strPathDB As String = PathDB("")
        ' Opens the register over OleDb with the Jet provider, the same database that PathDB
        ' returns for the other calls.
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & strPathDB & ";User ID=admin; Jet OLEDB:Database Password=<password>"

        cn = New OleDbConnection(strConn)

        cn.Open()

        sSQL = "SELECT INDE, FIRM,CODE, NUMB, NAIM, DESI, DATA, PRIM FROM REGISTRY;"

        da = New OleDbDataAdapter(sSQL, cn)
        ds = New DataSet()

        da.Fill(ds)
        cn.Close()

        dt = ds.Tables(0)

        ' Each row's FIRM is replaced by the full designation, e.g. FIRM "АБВГ", CODE "123456" and
        ' NUMB "001" become "АБВГ.123456.001"; CODE and NUMB are dropped after the loop, and PRIM
        ' nulls become empty strings.
        For Each row As DataRow In dt.Rows
            row.BeginEdit()
            row("FIRM") &= "." & row("CODE") & "." & row("NUMB")

            If row("PRIM") Is DBNull.Value Then
                row("PRIM") = ""
            End If
            row.EndEdit()
        Next
        dt.Columns.Remove("CODE")
        dt.Columns.Remove("NUMB")

        ' The six columns left after the removal (INDE, FIRM, NAIM, DESI, DATA, PRIM) each get a
        ' header in Russian.
        For Each column In dt.Columns
            strName = column.ColumnName
            Select Case strName
                Case "INDE" : strHead = "Проект"
                Case "FIRM" : strHead = "Обозначение"
                Case "NAIM" : strHead = "Наименование"
                Case "DESI" : strHead = "Фамилия"
                Case "DATA" : strHead = "Дата"
                Case "PRIM" : strHead = "Примечание"
            End Select
            column.ColumnName = strHead
        Next

        Try
            ' Binding through DataMember makes the grid show the loaded table.
            Me.grdRegis.DataSource = ds
            Me.grdRegis.DataMember = ds.Tables(0).TableName
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Every call first resets the button, caption and number display, then returns True and
    ''' enables registering only when all checks pass. The code must parse as an Int32 and be
    ''' exactly six characters long, so "123456" passes, while "12345" and "12a456" turn the code
    ''' red.
    ''' </summary>
    Private Function ButonRegIsEnabled() As Boolean

        ButonRegIsEnabled = False

        Me.btnReg.Enabled = False
        Me.btnReg.Text = "Регистрировать"
        Me.txtRegNum.Enabled = False
        Me.txtRegNum.Text = "XXX"

        Dim intNum As Int64
        Dim numb As String

        Dim strCode As String = Me.txtCode.Text

        Try
            intNum = Convert.ToInt32(strCode)
            If strCode.Length = 6 Then
                Me.txtCode.ForeColor = Color.FromName("WindowText")

                ' txtRegNum was just reset to "XXX", so the clipboard receives the pattern, e.g.
                ' "АБВГ.123456.XXX".
                numb = Me.txtFirm.Text + "." + Me.txtCode.Text + "." + Me.txtRegNum.Text
                Clipboard.SetDataObject(numb, True)
            Else
                Me.txtCode.ForeColor = Color.Red
                Exit Function
            End If
        Catch ex As Exception
            Me.txtCode.ForeColor = Color.Red
            Exit Function
        End Try

        ' Project, name and surname are required, and the note field is optional.
        If Me.txtInde.Text.Length = 0 Then Exit Function
        If Me.txtNaim.Text.Length = 0 Then Exit Function
        If Me.txtDesi.Text.Length = 0 Then Exit Function

        Me.btnReg.Enabled = True

        Return True

    End Function

#End Region

End Class
