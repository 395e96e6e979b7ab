''' <summary>
''' Drives the classifier dialog from the main window against a fresh sample classifier database,
''' where each class is a table named by its number. Dialog steps are queued through Db.WhenIdle
''' before the menu click that opens the dialog, so they run inside its message loop, and Db.Done
''' afterwards rethrows any failure caught there. The tests check the built code and how it reaches
''' the main window, saving edited level texts, and the ten-slot level lists.
''' </summary>
Public Class ClassiferTests

    <Fact>
    Public Sub Classifier_BuildsTheCode_AndВыходHandsItToTheMainWindow()
        Db.Fresh()
        Dim classes(), naimClass, code, clip, chain As String
        Using main As New frmRegistrar
            main.Show()
            Db.WhenIdle(Sub()
                            Dim f As frmClassifer = Db.OpenForm(Of frmClassifer)()
                            classes = f.cmbClass.Items.Cast(Of String).ToArray()
                            naimClass = f.txtNaimClass.Text
                            ' The focus steps run before the code is read; with the sample data
                            ' the assertions expect them to give code 253452.
                            f.txt33.Focus()
                            f.txt44.Focus()
                            f.txt55.Focus()
                            f.txt62.Focus()
                            code = f.txtCode.Text
                            ' The clipboard is read here, while the dialog is still open, and is
                            ' expected to hold the same code.
                            clip = Clipboard.GetText()
                            chain = String.Join("/", f.txtSubClass.Text, f.txtGroup.Text, f.txtSubGroup.Text, f.txtType.Text)
                            f.btnExit.PerformClick()
                        End Sub)
            ' This click returns only after the queued action presses btnExit and the dialog's
            ' loop ends, so the results are read after it.
            main.itmClassifer.PerformClick()
            Db.Done()
            Assert.Equal({"25", "30"}, classes)
            Assert.Equal("Детали машин (образец)", naimClass)
            Assert.Equal("253452", code)
            Assert.Equal("253452", clip)
            Assert.Equal("Детали - тела вращения/Валы/Валы ступенчатые/Валы ступенчатые со шпоночным пазом", chain)
            ' The built code must reach the main window's code box, and the main window must be
            ' enabled again once the dialog closes.
            Assert.Equal("253452", main.txtCode.Text)
            Assert.True(main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub EditMode_LeavingABoxWritesItsTextForTheCurrentCode()
        Db.Fresh()
        Using main As New frmRegistrar
            main.Show()
            Db.WhenIdle(Sub()
                            Dim f As frmClassifer = Db.OpenForm(Of frmClassifer)()
                            ' With edit mode on, leaving a level box writes its text back to the
                            ' database rather than only choosing a level.
                            f.chkEdit.Checked = True
                            f.txt33.Focus()
                            f.txt33.Text = "Тела вращения"
                            ' Moving focus away is what fires the leave that saves the text;
                            ' clicking Exit without it would not.
                            f.btnExit.Focus()
                            f.btnExit.PerformClick()
                        End Sub)
            main.itmClassifer.PerformClick()
            Db.Done()
        End Using
        ' The class digits name the table and the rest of the code is the key padded with x, so
        ' subclass 3 of class 25 is row 3xxx of table [25].
        Assert.Equal("Тела вращения", Db.Scalar(Db.ClassiferFile, "SELECT DEF FROM [25] WHERE CODE='3xxx'"))
    End Sub

    <Fact>
    Public Sub ClassiferEdit_UpdatesARowOrAddsAMissingOne()
        Db.Fresh()
        ' Full code 253452 maps to key 3452 in table [25], and the shorter 2537 maps to key 37xx.
        ClassiferEdit("253452", "Валы со шлицами")
        ClassiferEdit("2537", "Оси")
        Assert.Equal("Валы со шлицами", Db.Scalar(Db.ClassiferFile, "SELECT DEF FROM [25] WHERE CODE='3452'"))
        Assert.Equal("Оси", Db.Scalar(Db.ClassiferFile, "SELECT DEF FROM [25] WHERE CODE='37xx'"))
        Assert.Equal(9L, Db.Scalar(Db.ClassiferFile, "SELECT COUNT(*) FROM [25]"))
    End Sub

    <Fact>
    Public Sub Levels_FillTheSlotsOfTheirLastDigit()
        Db.Fresh()
        Dim c As String = Db.ClassiferFile
        ' Each level returns ten slots indexed by the last digit of the entry's code, so subclass
        ' 3 of class 25 sits at index 3 and the rest stay Nothing.
        Assert.Equal({Nothing, "Корпусные детали", Nothing, "Детали - тела вращения", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing},
                     SubClass(c, "25"))
        Assert.Equal({Nothing, "Втулки", Nothing, Nothing, "Валы", Nothing, Nothing, Nothing, Nothing, Nothing},
                     Groups(c, "253"))
        ' Code 25345 ends in 5, so it takes index 5 of the subgroups of 2534.
        Assert.Equal({Nothing, "Валы гладкие", Nothing, Nothing, Nothing, "Валы ступенчатые", Nothing, Nothing, Nothing, Nothing},
                     SubGroups(c, "2534"))
        Assert.Equal({Nothing, "Валы ступенчатые без пазов", "Валы ступенчатые со шпоночным пазом", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing},
                     Types(c, "25345"))
    End Sub

End Class
