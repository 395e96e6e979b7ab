''' <summary>
''' Lets the user build a classification code step by step. The user picks a class in cmbClass, then
''' picks one digit each for subclass, group, subgroup and type from boxes in four panels. Load
''' checks the database path, lists the classes and clears the panels; choosing a class fills the
''' first level. Every GotFocus handler passes its box to TextBoxGotFocus, which finds the boxes
''' already highlighted on higher levels, highlights the focused one, writes the built code to
''' txtCode and fills the next level down. The background colour is the only record of which box is
''' chosen on each level. txtCode_TextChanged puts a complete six-character code on the clipboard,
''' and with chkEdit checked each Leave handler sends the box text with txtCode to
''' WorkWithDB.ClassiferEdit.
''' </summary>
Public Class frmClassifer

    ''' <summary>
    ''' Known colour names passed to Color.FromName. TextBoxGotFocus compares BackColor.Name with
    ''' COLOR_SEL to find a chosen box. This only works because the colour was built from the same
    ''' name; a colour of the same shade made another way would not match.
    ''' </summary>
    Const COLOR_SEL = "Info"
    Const COLOR_WIN = "Window"
    Const COLOR_TXT = "WindowText"
    ''' <summary>
    ''' COLOR_EDIT and COLOR_TXT are the two text colours TextBoxForeColor switches between for edit
    ''' mode. COLOR_TXT is also the colour of a complete code in txtCode.
    ''' </summary>
    Const COLOR_EDIT = "DarkViolet"

    ''' <summary>
    ''' Database path shared by the handlers. Each handler reloads it from WorkWithDB.PathDB just
    ''' before using it. Load uses a local of the same name instead, so this field is first set when
    ''' a class is chosen.
    ''' </summary>
    Dim ptDB As String

    Public Sub frmClassifer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Edit mode and the test button start hidden. The Leave handlers save only while chkEdit
        ' is checked.
        chkEdit.Visible = False
        btnTest.Visible = False

        Dim item As Integer
        Dim param() As String

        ' An empty path is taken as no connection: a message is shown and Application.Exit is
        ' called.
        Dim ptDB As String = WorkWithDB.PathDB(WorkWithDB.CLASSIFER)
        If ptDB.Length = 0 Then
            MessageBox.Show("Соединение с реестром обозначений не установлено", _
            WorkWithDB.TI, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Application.Exit()
        End If

        ' The tooltip is attached to txtCode only. It appears after half a second and hides after
        ' three seconds.
        Dim tt As New ToolTip
        tt.AutoPopDelay = 3000
        tt.InitialDelay = 500
        tt.ReshowDelay = 500
        tt.ShowAlways = False
        tt.SetToolTip(txtCode, "Код классификационной характеристики")

        ' Clears every panel box and level summary before the class list is loaded, so the form
        ' starts with nothing selected.
        Cleaning()

        ' Each string from WorkWithDB.ClassiferList becomes one combo item, in the order returned.
        param = WorkWithDB.ClassesList()
        For item = 0 To UBound(param)
            cmbClass.Items.Add(param(item))
        Next
        ' The combo text is set to the first item, so an empty class list fails on Items(0). When
        ' this selects the item, cmbClass_SelectedValueChanged fills the first level.
        cmbClass.Text = cmbClass.Items(0).ToString
    End Sub

    'Выбор произвольного класса из контейнера ComboBox
    Private Sub cmbClass_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbClass.SelectedValueChanged
        ' The combo text is the class code itself and becomes the prefix of every longer code
        ' built in TextBoxGotFocus. It is also shown in txtCode, which turns red unless the code
        ' has six characters.
        Dim txtCodeC As String = cmbClass.Text
        Dim Param() As String

        'Передача выбранного кода
        txtCode.Text = txtCodeC
        ptDB = WorkWithDB.PathDB(WorkWithDB.CLASSIFER)
        ' Fills the class name field for the chosen code.
        txtNaimClass.Text = WorkWithDB.NaimClass(ptDB, txtCodeC)

        ' Cleaning runs after the class name is set because it clears only the level summaries and
        ' panel boxes, not txtNaimClass.
        Cleaning()
        ptDB = WorkWithDB.PathDB(WorkWithDB.CLASSIFER)
        ' SubClass must return at least ten entries, one for each box from txt30 to txt39 in
        ' order. A Nothing entry becomes an empty box, which TextBoxGotFocus then treats as having
        ' no code of its own.
        Param = WorkWithDB.SubClass(ptDB, txtCodeC)
        txt30.Text = IIf(Not Param(0) Is Nothing, Param(0), "")
        txt31.Text = IIf(Not Param(1) Is Nothing, Param(1), "")
        txt32.Text = IIf(Not Param(2) Is Nothing, Param(2), "")
        txt33.Text = IIf(Not Param(3) Is Nothing, Param(3), "")
        txt34.Text = IIf(Not Param(4) Is Nothing, Param(4), "")
        txt35.Text = IIf(Not Param(5) Is Nothing, Param(5), "")
        txt36.Text = IIf(Not Param(6) Is Nothing, Param(6), "")
        txt37.Text = IIf(Not Param(7) Is Nothing, Param(7), "")
        txt38.Text = IIf(Not Param(8) Is Nothing, Param(8), "")
        txt39.Text = IIf(Not Param(9) Is Nothing, Param(9), "")
    End Sub

    ''' <summary>
    ''' Each GotFocus handler only passes its own box to TextBoxGotFocus. That method reads the
    ''' level from the name's pattern and the digit from the name's last character.
    ''' </summary>
    Private Sub txt30_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt30.GotFocus
        TextBoxGotFocus(txt30)
    End Sub

    Private Sub txt31_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt31.GotFocus
        TextBoxGotFocus(txt31)
    End Sub
    Private Sub txt32_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt32.GotFocus
        TextBoxGotFocus(txt32)
    End Sub
    Private Sub txt33_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt33.GotFocus
        TextBoxGotFocus(txt33)
    End Sub
    Private Sub txt34_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt34.GotFocus
        TextBoxGotFocus(txt34)
    End Sub
    Private Sub txt35_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt35.GotFocus
        TextBoxGotFocus(txt35)
    End Sub
    Private Sub txt36_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt36.GotFocus
        TextBoxGotFocus(txt36)
    End Sub
    Private Sub txt37_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt37.GotFocus
        TextBoxGotFocus(txt37)
    End Sub
    Private Sub txt38_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt38.GotFocus
        TextBoxGotFocus(txt38)
    End Sub
    Private Sub txt39_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt39.GotFocus
        TextBoxGotFocus(txt39)
    End Sub
    ''' <summary>
    ''' txt40 to txt49 form the group level; they are filled when a subclass box gets focus.
    ''' </summary>
    Private Sub txt40_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt40.GotFocus
        TextBoxGotFocus(txt40)
    End Sub
    Private Sub txt41_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt41.GotFocus
        TextBoxGotFocus(txt41)
    End Sub
    Private Sub txt42_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt42.GotFocus
        TextBoxGotFocus(txt42)
    End Sub
    Private Sub txt43_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt43.GotFocus
        TextBoxGotFocus(txt43)
    End Sub
    Private Sub txt44_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt44.GotFocus
        TextBoxGotFocus(txt44)
    End Sub
    Private Sub txt45_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt45.GotFocus
        TextBoxGotFocus(txt45)
    End Sub
    Private Sub txt46_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt46.GotFocus
        TextBoxGotFocus(txt46)
    End Sub
    Private Sub txt47_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt47.GotFocus
        TextBoxGotFocus(txt47)
    End Sub
    Private Sub txt48_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt48.GotFocus
        TextBoxGotFocus(txt48)
    End Sub
    Private Sub txt49_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt49.GotFocus
        TextBoxGotFocus(txt49)
    End Sub
    ''' <summary>
    ''' txt50 to txt59 form the subgroup level; they are filled when a group box gets focus.
    ''' </summary>
    Private Sub txt50_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt50.GotFocus
        TextBoxGotFocus(txt50)
    End Sub
    Private Sub txt51_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt51.GotFocus
        TextBoxGotFocus(txt51)
    End Sub
    Private Sub txt52_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt52.GotFocus
        TextBoxGotFocus(txt52)
    End Sub
    Private Sub txt53_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt53.GotFocus
        TextBoxGotFocus(txt53)
    End Sub
    Private Sub txt54_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt54.GotFocus
        TextBoxGotFocus(txt54)
    End Sub
    Private Sub txt55_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt55.GotFocus
        TextBoxGotFocus(txt55)
    End Sub
    Private Sub txt56_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt56.GotFocus
        TextBoxGotFocus(txt56)
    End Sub
    Private Sub txt57_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt57.GotFocus
        TextBoxGotFocus(txt57)
    End Sub
    Private Sub txt58_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt58.GotFocus
        TextBoxGotFocus(txt58)
    End Sub
    Private Sub txt59_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt59.GotFocus
        TextBoxGotFocus(txt59)
    End Sub
    ''' <summary>
    ''' txt60 to txt69 form the type level, the last one; focusing them fills nothing further.
    ''' </summary>
    Private Sub txt60_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt60.GotFocus
        TextBoxGotFocus(txt60)
    End Sub
    Private Sub txt61_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt61.GotFocus
        TextBoxGotFocus(txt61)
    End Sub
    Private Sub txt62_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt62.GotFocus
        TextBoxGotFocus(txt62)
    End Sub
    Private Sub txt63_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt63.GotFocus
        TextBoxGotFocus(txt63)
    End Sub
    Private Sub txt64_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt64.GotFocus
        TextBoxGotFocus(txt64)
    End Sub
    Private Sub txt65_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt65.GotFocus
        TextBoxGotFocus(txt65)
    End Sub
    Private Sub txt66_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt66.GotFocus
        TextBoxGotFocus(txt66)
    End Sub
    Private Sub txt67_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt67.GotFocus
        TextBoxGotFocus(txt67)
    End Sub
    Private Sub txt68_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt68.GotFocus
        TextBoxGotFocus(txt68)
    End Sub
    Private Sub txt69_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt69.GotFocus
        TextBoxGotFocus(txt69)
    End Sub


    ''' <summary>
    ''' In edit mode, leaving a box sends its text with the current txtCode to
    ''' WorkWithDB.ClassiferEdit. This relies on txtCode still holding what TextBoxGotFocus wrote
    ''' when this box got focus: the box's own code if it had text, or the parent code if it was
    ''' empty. The same pattern repeats for every box down to txt69.
    ''' </summary>
    Private Sub txt30_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt30.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt30.Text)
        End If
    End Sub
    Private Sub txt31_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt31.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt31.Text)
        End If
    End Sub
    Private Sub txt32_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt32.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt32.Text)
        End If
    End Sub
    Private Sub txt33_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt33.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt33.Text)
        End If
    End Sub
    Private Sub txt34_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt34.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt34.Text)
        End If
    End Sub
    Private Sub txt35_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt35.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt35.Text)
        End If
    End Sub
    Private Sub txt36_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt36.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt36.Text)
        End If
    End Sub
    Private Sub txt37_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt37.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt37.Text)
        End If
    End Sub
    Private Sub txt38_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt38.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt38.Text)
        End If
    End Sub
    Private Sub txt39_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt39.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt39.Text)
        End If
    End Sub
    Private Sub txt40_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt40.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt40.Text)
        End If
    End Sub
    Private Sub txt41_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt41.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt41.Text)
        End If
    End Sub
    Private Sub txt42_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt42.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt42.Text)
        End If
    End Sub
    Private Sub txt43_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt43.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt43.Text)
        End If
    End Sub
    Private Sub txt44_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt44.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt44.Text)
        End If
    End Sub
    Private Sub txt45_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt45.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt45.Text)
        End If
    End Sub
    Private Sub txt46_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt46.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt46.Text)
        End If
    End Sub
    Private Sub txt47_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt47.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt47.Text)
        End If
    End Sub
    Private Sub txt48_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt48.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt48.Text)
        End If
    End Sub
    Private Sub txt49_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt49.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt49.Text)
        End If
    End Sub
    Private Sub txt50_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt50.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt50.Text)
        End If
    End Sub
    Private Sub txt51_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt51.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt51.Text)
        End If
    End Sub
    Private Sub txt52_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt52.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt52.Text)
        End If
    End Sub
    Private Sub txt53_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt53.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt53.Text)
        End If
    End Sub
    Private Sub txt54_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt54.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt54.Text)
        End If
    End Sub
    Private Sub txt55_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt55.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt55.Text)
        End If
    End Sub
    Private Sub txt56_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt56.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt56.Text)
        End If
    End Sub
    Private Sub txt57_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt57.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt57.Text)
        End If
    End Sub
    Private Sub txt58_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt58.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt58.Text)
        End If
    End Sub
    Private Sub txt59_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt59.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt59.Text)
        End If
    End Sub
    Private Sub txt60_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt60.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt60.Text)
        End If
    End Sub
    Private Sub txt61_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt61.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt61.Text)
        End If
    End Sub
    Private Sub txt62_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt62.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt62.Text)
        End If
    End Sub
    Private Sub txt63_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt63.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt63.Text)
        End If
    End Sub
    Private Sub txt64_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt64.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt64.Text)
        End If
    End Sub
    Private Sub txt65_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt65.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt65.Text)
        End If
    End Sub
    Private Sub txt66_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt66.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt66.Text)
        End If
    End Sub
    Private Sub txt67_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt67.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt67.Text)
        End If
    End Sub
    Private Sub txt68_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt68.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt68.Text)
        End If
    End Sub
    Private Sub txt69_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt69.Leave
        If chkEdit.Checked Then
            WorkWithDB.ClassiferEdit(txtCode.Text, txt69.Text)
        End If
    End Sub

    ''' <summary>
    ''' Parent codes are not stored. Each call rebuilds them by scanning the higher panels for boxes
    ''' whose BackColor is COLOR_SEL, then appends the digit at position 4 of the focused box's
    ''' name. Example: with class 71 chosen and txt33, txt45 and txt52 highlighted, focusing txt68
    ''' gives p 713, s 7135, g 71352 and t 713528. That is six characters, so txtCode_TextChanged
    ''' copies it.
    ''' </summary>
    Private Sub TextBoxGotFocus(ByRef txtBox As TextBox)
        Dim p, s, g, t, strClassT, txtBoxName As String
        Dim colorSel, colorWin, tp As Color
        Dim TextBoxCntrl As TextBox
        Dim Param() As String

        ' The prefixes start empty. If a higher panel has no highlighted box, its prefix stays
        ' empty and the built code lacks that part.
        p = ""
        s = ""
        g = ""
        t = ""
        colorSel = Color.FromName(COLOR_SEL)
        ' Only colorSel marks a selection.
        colorWin = Color.FromName(COLOR_WIN)
        strClassT = cmbClass.Text

        txtBoxName = txtBox.Name

        With Me
            ptDB = WorkWithDB.PathDB(WorkWithDB.CLASSIFER)

            ' Select Case True runs the first Case whose Like pattern matches, where # stands for
            ' one digit. A box whose name fits none of the patterns changes nothing.
            Select Case True
                Case txtBoxName Like "txt3#"
                    ' Panel1 and Panel2 keep their text but lose any highlight. Panel3 and Panel4
                    ' are also emptied, since their contents were loaded for the previous
                    ' subclass.
                    For Each TextBoxCntrl In Panel1.Controls
                        With TextBoxCntrl
                            .BackColor = colorWin
                        End With
                    Next
                    For Each TextBoxCntrl In Panel2.Controls
                        With TextBoxCntrl
                            .BackColor = colorWin
                        End With
                    Next
                    For Each TextBoxCntrl In Panel3.Controls
                        With TextBoxCntrl
                            .BackColor = colorWin
                            .Clear()
                        End With
                    Next
                    For Each TextBoxCntrl In Panel4.Controls
                        With TextBoxCntrl
                            .BackColor = colorWin
                            .Clear()
                        End With
                    Next
                    ' txt30 to txt39 are reloaded from the database for the combo class, replacing
                    ' whatever text they held.
                    Param = WorkWithDB.SubClass(ptDB, strClassT)
                    txt30.Text = IIf(Not Param(0) Is Nothing, Param(0), "")
                    txt31.Text = IIf(Not Param(1) Is Nothing, Param(1), "")
                    txt32.Text = IIf(Not Param(2) Is Nothing, Param(2), "")
                    txt33.Text = IIf(Not Param(3) Is Nothing, Param(3), "")
                    txt34.Text = IIf(Not Param(4) Is Nothing, Param(4), "")
                    txt35.Text = IIf(Not Param(5) Is Nothing, Param(5), "")
                    txt36.Text = IIf(Not Param(6) Is Nothing, Param(6), "")
                    txt37.Text = IIf(Not Param(7) Is Nothing, Param(7), "")
                    txt38.Text = IIf(Not Param(8) Is Nothing, Param(8), "")
                    txt39.Text = IIf(Not Param(9) Is Nothing, Param(9), "")
                    ' An empty box has no code of its own. Param is reset to ten Nothing entries
                    ' so the group level shows blank, and txtCode falls back to the class code.
                    ' The empty box is highlighted only in edit mode, so that deeper levels can
                    ' treat it as the chosen parent.
                    If txtBox.Text.Length = 0 Then
                        ReDim Param(9)
                        txtCode.Text = strClassT
                        If chkEdit.Checked Then
                            txtBox.BackColor = colorSel
                        End If
                    Else
                        ' Example: class 71 and box txt34 give 714. That code selects the groups
                        ' shown in txt40 to txt49.
                        p = strClassT + txtBoxName.Substring(4, 1)
                        Param = WorkWithDB.Groups(ptDB, p)
                        txtBox.BackColor = colorSel
                        txtCode.Text = p
                    End If
                    ' The summaries below this level are cleared, and txtSubClass shows the
                    ' focused box's text.
                    txtGroup.Text = ""
                    txtSubGroup.Text = ""
                    txtType.Text = ""
                    txtSubClass.Text = txtBox.Text
                    txt40.Text = IIf(Not Param(0) Is Nothing, Param(0), "")
                    txt41.Text = IIf(Not Param(1) Is Nothing, Param(1), "")
                    txt42.Text = IIf(Not Param(2) Is Nothing, Param(2), "")
                    txt43.Text = IIf(Not Param(3) Is Nothing, Param(3), "")
                    txt44.Text = IIf(Not Param(4) Is Nothing, Param(4), "")
                    txt45.Text = IIf(Not Param(5) Is Nothing, Param(5), "")
                    txt46.Text = IIf(Not Param(6) Is Nothing, Param(6), "")
                    txt47.Text = IIf(Not Param(7) Is Nothing, Param(7), "")
                    txt48.Text = IIf(Not Param(8) Is Nothing, Param(8), "")
                    txt49.Text = IIf(Not Param(9) Is Nothing, Param(9), "")
                Case txtBoxName Like "txt4#"
                    ' The highlighted box in Panel1 supplies the subclass digit. If more than one
                    ' were highlighted, the last one in Controls order would win.
                    For Each TextBoxCntrl In Panel1.Controls
                        tp = TextBoxCntrl.BackColor
                        If tp.Name = COLOR_SEL Then
                            p = strClassT + TextBoxCntrl.Name.Substring(4, 1)
                            txtSubClass.Text = TextBoxCntrl.Text
                        End If
                    Next
                    ' The lower panels lose highlights and scroll bars. Panel3 need not be emptied
                    ' because txt50 to txt59 are rewritten below in both branches; Panel4 is
                    ' emptied because nothing refills it.
                    For Each TextBoxCntrl In Panel2.Controls
                        TextBoxCntrl.BackColor = colorWin
                        TextBoxCntrl.ScrollBars = ScrollBars.None
                    Next
                    For Each TextBoxCntrl In Panel3.Controls
                        TextBoxCntrl.BackColor = colorWin
                        TextBoxCntrl.ScrollBars = ScrollBars.None
                    Next
                    For Each TextBoxCntrl In Panel4.Controls
                        TextBoxCntrl.BackColor = colorWin
                        TextBoxCntrl.ScrollBars = ScrollBars.None
                        TextBoxCntrl.Clear()
                    Next
                    ' Empty group box: the subgroup level shows blank, and txtCode falls back to
                    ' the subclass code p.
                    If txtBox.Text.Length = 0 Then
                        ReDim Param(9)
                        txtCode.Text = p
                        If chkEdit.Checked Then
                            txtBox.BackColor = colorSel
                        End If
                    Else
                        ' Example: p 714 and box txt45 give 7145, the key passed to
                        ' WorkWithDB.SubGroups.
                        s = p + txtBox.Name.Substring(4, 1)
                        Param = WorkWithDB.SubGroups(ptDB, s)
                        txtBox.BackColor = colorSel
                        txtCode.Text = s
                    End If
                    txtSubGroup.Text = ""
                    txtType.Text = ""
                    txtGroup.Text = txtBox.Text
                    txt50.Text = IIf(Not Param(0) Is Nothing, Param(0), "")
                    txt51.Text = IIf(Not Param(1) Is Nothing, Param(1), "")
                    txt52.Text = IIf(Not Param(2) Is Nothing, Param(2), "")
                    txt53.Text = IIf(Not Param(3) Is Nothing, Param(3), "")
                    txt54.Text = IIf(Not Param(4) Is Nothing, Param(4), "")
                    txt55.Text = IIf(Not Param(5) Is Nothing, Param(5), "")
                    txt56.Text = IIf(Not Param(6) Is Nothing, Param(6), "")
                    txt57.Text = IIf(Not Param(7) Is Nothing, Param(7), "")
                    txt58.Text = IIf(Not Param(8) Is Nothing, Param(8), "")
                    txt59.Text = IIf(Not Param(9) Is Nothing, Param(9), "")
                Case txtBoxName Like "txt5#"
                    ' Both higher panels are scanned, subclass first and group second, because s
                    ' is built on p. Scanning them in the other order would leave the subclass
                    ' digit out of s.
                    For Each TextBoxCntrl In Panel1.Controls
                        tp = TextBoxCntrl.BackColor
                        If tp.Name = COLOR_SEL Then
                            p = strClassT + TextBoxCntrl.Name.Substring(4, 1)
                            txtSubClass.Text = TextBoxCntrl.Text
                        End If
                    Next
                    For Each TextBoxCntrl In Panel2.Controls
                        tp = TextBoxCntrl.BackColor
                        If tp.Name = COLOR_SEL Then
                            s = p + TextBoxCntrl.Name.Substring(4, 1)
                            txtGroup.Text = TextBoxCntrl.Text
                        End If
                    Next
                    ' Here Panel3 and Panel4 only lose highlights. txt60 to txt69 in Panel4 are
                    ' rewritten below, so their old text does not survive.
                    For Each TextBoxCntrl In Panel3.Controls
                        TextBoxCntrl.BackColor = colorWin
                    Next
                    For Each TextBoxCntrl In Panel4.Controls
                        TextBoxCntrl.BackColor = colorWin
                    Next
                    ' Empty subgroup box: txtCode falls back to the group code s, and the type
                    ' level shows blank.
                    If txtBox.Text.Length = 0 Then
                        ReDim Param(9)
                        txtCode.Text = s
                        txtSubGroup.Text = ""
                        If chkEdit.Checked Then
                            txtBox.BackColor = colorSel
                        End If
                    Else
                        g = s + txtBox.Name.Substring(4, 1)
                        ' Example: s 7145 and box txt52 give 71452, the key passed to
                        ' WorkWithDB.Types.
                        Param = WorkWithDB.Types(ptDB, g)
                        txtBox.BackColor = colorSel
                        txtCode.Text = g
                    End If
                    txtType.Text = ""
                    txtSubGroup.Text = txtBox.Text
                    txt60.Text = IIf(Not Param(0) Is Nothing, Param(0), "")
                    txt61.Text = IIf(Not Param(1) Is Nothing, Param(1), "")
                    txt62.Text = IIf(Not Param(2) Is Nothing, Param(2), "")
                    txt63.Text = IIf(Not Param(3) Is Nothing, Param(3), "")
                    txt64.Text = IIf(Not Param(4) Is Nothing, Param(4), "")
                    txt65.Text = IIf(Not Param(5) Is Nothing, Param(5), "")
                    txt66.Text = IIf(Not Param(6) Is Nothing, Param(6), "")
                    txt67.Text = IIf(Not Param(7) Is Nothing, Param(7), "")
                    txt68.Text = IIf(Not Param(8) Is Nothing, Param(8), "")
                    txt69.Text = IIf(Not Param(9) Is Nothing, Param(9), "")
                ' Type level: no lookup follows, so this branch only rebuilds p, s and g from the
                ' three upper panels and appends this box's digit.
                Case txtBoxName Like "txt6#"
                    For Each TextBoxCntrl In Panel1.Controls
                        tp = TextBoxCntrl.BackColor
                        If tp.Name = COLOR_SEL Then
                            p = strClassT + TextBoxCntrl.Name.Substring(4, 1)
                            txtSubClass.Text = TextBoxCntrl.Text
                        End If
                    Next
                    For Each TextBoxCntrl In Panel2.Controls
                        tp = TextBoxCntrl.BackColor
                        If tp.Name = COLOR_SEL Then
                            s = p + TextBoxCntrl.Name.Substring(4, 1)
                            txtGroup.Text = TextBoxCntrl.Text
                        End If
                    Next
                    For Each TextBoxCntrl In Panel3.Controls
                        tp = TextBoxCntrl.BackColor
                        If tp.Name = COLOR_SEL Then
                            g = s + TextBoxCntrl.Name.Substring(4, 1)
                            txtSubGroup.Text = TextBoxCntrl.Text
                        End If
                    Next
                    ' t is built even for an empty box, but it is used only when the box has text.
                    ' Otherwise txtCode shows the subgroup code g.
                    t = g + txtBoxName.Substring(4, 1)
                    For Each TextBoxCntrl In Panel4.Controls
                        TextBoxCntrl.BackColor = colorWin
                    Next
                    If txtBox.Text.Length = 0 Then
                        txtCode.Text = g
                        If chkEdit.Checked Then
                            txtBox.BackColor = colorSel
                        End If
                    Else
                        txtBox.BackColor = colorSel
                        txtCode.Text = t
                    End If
                    txtType.Text = txtBox.Text
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Resets the level summaries, then empties and unhighlights every box in the four panels. The
    ''' For Each loops cast every child control to TextBox, so the panels must hold only TextBoxes
    ''' or an InvalidCastException is thrown. The same holds for the panel loops in TextBoxGotFocus
    ''' and TextBoxForeColor.
    ''' </summary>
    Private Sub Cleaning()

        Dim txtB As TextBox
        Dim xC As Color

        txtSubClass.Text = ""
        txtGroup.Text = ""
        txtSubGroup.Text = ""
        txtType.Text = ""
        xC = Color.FromName(COLOR_WIN)

        For Each txtB In Panel1.Controls
            With txtB
                .Clear()
                .BackColor = xC
            End With
        Next
        For Each txtB In Panel2.Controls
            With txtB
                .Clear()
                .BackColor = xC
            End With
        Next
        For Each txtB In Panel3.Controls
            With txtB
                .Clear()
                .BackColor = xC
            End With
        Next
        For Each txtB In Panel4.Controls
            With txtB
                .Clear()
                .BackColor = xC
            End With
        Next

    End Sub

    ''' <summary>
    ''' Switches the text colour of every panel box between COLOR_EDIT and COLOR_TXT to show edit
    ''' mode. Background colours are left alone, so the highlighted selection survives the switch.
    ''' </summary>
    Private Sub TextBoxForeColor(ByVal bEdit As Boolean)

        Dim c As Color
        Dim kolor As String

        kolor = IIf(bEdit, COLOR_EDIT, COLOR_TXT)
        c = Color.FromName(kolor)
        Dim TextBoxCntrl As TextBox

        For Each TextBoxCntrl In Panel1.Controls
            TextBoxCntrl.ForeColor = c
        Next
        For Each TextBoxCntrl In Panel2.Controls
            TextBoxCntrl.ForeColor = c
        Next
        For Each TextBoxCntrl In Panel3.Controls
            TextBoxCntrl.ForeColor = c
        Next
        For Each TextBoxCntrl In Panel4.Controls
            TextBoxCntrl.ForeColor = c
        Next

    End Sub

    Private Sub btnTest_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim iCnt As Integer

        For iCnt = 0 To cmbClass.Items.Count - 1
        Next

    End Sub

    ''' <summary>
    ''' Close ends the dialog and gives the input back to the main window, which takes the code
    ''' from the clipboard.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing does not touch the clipboard, so whatever txtCode_TextChanged last put there
        ' stays.
        Me.Close()
    End Sub


    ''' <summary>
    ''' A six-character code is treated as complete: it is shown in the normal colour and put on the
    ''' clipboard, where True keeps it after the application exits. Any other length turns the text
    ''' red and replaces the clipboard contents, so a partial code is not left there. Example: 71352
    ''' has five characters and is not copied; 713528 is.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged

        Dim strCode As String = txtCode.Text

        If strCode.Length = 6 Then
            txtCode.ForeColor = Color.FromName(COLOR_TXT)
            Clipboard.SetDataObject(strCode, True)
        Else
            txtCode.ForeColor = Color.Red
            Clipboard.SetDataObject("", True)
        End If

    End Sub

    ''' <summary>
    ''' Each change of edit mode recolours the panel text through TextBoxForeColor.
    ''' </summary>
    Private Sub chkEdit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEdit.CheckedChanged
        TextBoxForeColor(chkEdit.Checked)
    End Sub

End Class
