<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClassifer
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте с помощью редактора исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClassifer))
        Me.btnTest = New System.Windows.Forms.Button
        Me.cmbClass = New System.Windows.Forms.ComboBox
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.txtNaimClass = New System.Windows.Forms.TextBox
        Me.lblClass = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txt69 = New System.Windows.Forms.TextBox
        Me.txt68 = New System.Windows.Forms.TextBox
        Me.txt67 = New System.Windows.Forms.TextBox
        Me.txt66 = New System.Windows.Forms.TextBox
        Me.txt65 = New System.Windows.Forms.TextBox
        Me.txt64 = New System.Windows.Forms.TextBox
        Me.txt63 = New System.Windows.Forms.TextBox
        Me.txt62 = New System.Windows.Forms.TextBox
        Me.txt61 = New System.Windows.Forms.TextBox
        Me.txt60 = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txt59 = New System.Windows.Forms.TextBox
        Me.txt58 = New System.Windows.Forms.TextBox
        Me.txt57 = New System.Windows.Forms.TextBox
        Me.txt56 = New System.Windows.Forms.TextBox
        Me.txt55 = New System.Windows.Forms.TextBox
        Me.txt54 = New System.Windows.Forms.TextBox
        Me.txt53 = New System.Windows.Forms.TextBox
        Me.txt52 = New System.Windows.Forms.TextBox
        Me.txt51 = New System.Windows.Forms.TextBox
        Me.txt50 = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txt49 = New System.Windows.Forms.TextBox
        Me.txt48 = New System.Windows.Forms.TextBox
        Me.txt47 = New System.Windows.Forms.TextBox
        Me.txt46 = New System.Windows.Forms.TextBox
        Me.txt45 = New System.Windows.Forms.TextBox
        Me.txt44 = New System.Windows.Forms.TextBox
        Me.txt43 = New System.Windows.Forms.TextBox
        Me.txt42 = New System.Windows.Forms.TextBox
        Me.txt41 = New System.Windows.Forms.TextBox
        Me.txt40 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txt39 = New System.Windows.Forms.TextBox
        Me.txt38 = New System.Windows.Forms.TextBox
        Me.txt37 = New System.Windows.Forms.TextBox
        Me.txt36 = New System.Windows.Forms.TextBox
        Me.txt35 = New System.Windows.Forms.TextBox
        Me.txt34 = New System.Windows.Forms.TextBox
        Me.txt33 = New System.Windows.Forms.TextBox
        Me.txt32 = New System.Windows.Forms.TextBox
        Me.txt31 = New System.Windows.Forms.TextBox
        Me.txt30 = New System.Windows.Forms.TextBox
        Me.lblSubClass = New System.Windows.Forms.Label
        Me.lblGroup = New System.Windows.Forms.Label
        Me.lblSubGroup = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.txtSubClass = New System.Windows.Forms.TextBox
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.txtType = New System.Windows.Forms.TextBox
        Me.txtSubGroup = New System.Windows.Forms.TextBox
        Me.lblCode = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.chkEdit = New System.Windows.Forms.CheckBox
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(801, 27)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(72, 31)
        Me.btnTest.TabIndex = 0
        Me.btnTest.Text = "Test"
        '
        'cmbClass
        '
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbClass.Location = New System.Drawing.Point(519, 30)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(57, 33)
        Me.cmbClass.TabIndex = 45
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtCode.Location = New System.Drawing.Point(603, 30)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(102, 31)
        Me.txtCode.TabIndex = 39
        Me.txtCode.Text = "00"
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNaimClass
        '
        Me.txtNaimClass.BackColor = System.Drawing.SystemColors.Control
        Me.txtNaimClass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNaimClass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNaimClass.Location = New System.Drawing.Point(9, 3)
        Me.txtNaimClass.Multiline = True
        Me.txtNaimClass.Name = "txtNaimClass"
        Me.txtNaimClass.ReadOnly = True
        Me.txtNaimClass.Size = New System.Drawing.Size(480, 66)
        Me.txtNaimClass.TabIndex = 34
        Me.txtNaimClass.Text = "TextBox7"
        Me.txtNaimClass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblClass
        '
        Me.lblClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblClass.Location = New System.Drawing.Point(516, 3)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(57, 27)
        Me.lblClass.TabIndex = 40
        Me.lblClass.Text = "Класс"
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txt69)
        Me.Panel4.Controls.Add(Me.txt68)
        Me.Panel4.Controls.Add(Me.txt67)
        Me.Panel4.Controls.Add(Me.txt66)
        Me.Panel4.Controls.Add(Me.txt65)
        Me.Panel4.Controls.Add(Me.txt64)
        Me.Panel4.Controls.Add(Me.txt63)
        Me.Panel4.Controls.Add(Me.txt62)
        Me.Panel4.Controls.Add(Me.txt61)
        Me.Panel4.Controls.Add(Me.txt60)
        Me.Panel4.Location = New System.Drawing.Point(729, 168)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(240, 560)
        Me.Panel4.TabIndex = 38
        '
        'txt69
        '
        Me.txt69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt69.Location = New System.Drawing.Point(0, 504)
        Me.txt69.Multiline = True
        Me.txt69.Name = "txt69"
        Me.txt69.Size = New System.Drawing.Size(240, 56)
        Me.txt69.TabIndex = 9
        Me.txt69.Text = "txt69"
        '
        'txt68
        '
        Me.txt68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt68.Location = New System.Drawing.Point(0, 448)
        Me.txt68.Multiline = True
        Me.txt68.Name = "txt68"
        Me.txt68.Size = New System.Drawing.Size(240, 56)
        Me.txt68.TabIndex = 8
        Me.txt68.Text = "txt68"
        '
        'txt67
        '
        Me.txt67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt67.Location = New System.Drawing.Point(0, 392)
        Me.txt67.Multiline = True
        Me.txt67.Name = "txt67"
        Me.txt67.Size = New System.Drawing.Size(240, 56)
        Me.txt67.TabIndex = 7
        Me.txt67.Text = "txt67"
        '
        'txt66
        '
        Me.txt66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt66.Location = New System.Drawing.Point(0, 336)
        Me.txt66.Multiline = True
        Me.txt66.Name = "txt66"
        Me.txt66.Size = New System.Drawing.Size(240, 56)
        Me.txt66.TabIndex = 6
        Me.txt66.Text = "txt66"
        '
        'txt65
        '
        Me.txt65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt65.Location = New System.Drawing.Point(0, 280)
        Me.txt65.Multiline = True
        Me.txt65.Name = "txt65"
        Me.txt65.Size = New System.Drawing.Size(240, 56)
        Me.txt65.TabIndex = 5
        Me.txt65.Text = "txt65"
        '
        'txt64
        '
        Me.txt64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt64.Location = New System.Drawing.Point(0, 224)
        Me.txt64.Multiline = True
        Me.txt64.Name = "txt64"
        Me.txt64.Size = New System.Drawing.Size(240, 56)
        Me.txt64.TabIndex = 4
        Me.txt64.Text = "txt64"
        '
        'txt63
        '
        Me.txt63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt63.Location = New System.Drawing.Point(0, 168)
        Me.txt63.Multiline = True
        Me.txt63.Name = "txt63"
        Me.txt63.Size = New System.Drawing.Size(240, 56)
        Me.txt63.TabIndex = 3
        Me.txt63.Text = "txt63"
        '
        'txt62
        '
        Me.txt62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt62.Location = New System.Drawing.Point(0, 112)
        Me.txt62.Multiline = True
        Me.txt62.Name = "txt62"
        Me.txt62.Size = New System.Drawing.Size(240, 56)
        Me.txt62.TabIndex = 2
        Me.txt62.Text = "txt62"
        '
        'txt61
        '
        Me.txt61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt61.Location = New System.Drawing.Point(0, 56)
        Me.txt61.Multiline = True
        Me.txt61.Name = "txt61"
        Me.txt61.Size = New System.Drawing.Size(240, 56)
        Me.txt61.TabIndex = 1
        Me.txt61.Text = "txt61"
        '
        'txt60
        '
        Me.txt60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt60.Location = New System.Drawing.Point(0, 0)
        Me.txt60.Multiline = True
        Me.txt60.Name = "txt60"
        Me.txt60.Size = New System.Drawing.Size(240, 56)
        Me.txt60.TabIndex = 0
        Me.txt60.Text = "txt60"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txt59)
        Me.Panel3.Controls.Add(Me.txt58)
        Me.Panel3.Controls.Add(Me.txt57)
        Me.Panel3.Controls.Add(Me.txt56)
        Me.Panel3.Controls.Add(Me.txt55)
        Me.Panel3.Controls.Add(Me.txt54)
        Me.Panel3.Controls.Add(Me.txt53)
        Me.Panel3.Controls.Add(Me.txt52)
        Me.Panel3.Controls.Add(Me.txt51)
        Me.Panel3.Controls.Add(Me.txt50)
        Me.Panel3.Location = New System.Drawing.Point(489, 168)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(240, 560)
        Me.Panel3.TabIndex = 37
        '
        'txt59
        '
        Me.txt59.BackColor = System.Drawing.SystemColors.Window
        Me.txt59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt59.Location = New System.Drawing.Point(0, 504)
        Me.txt59.Multiline = True
        Me.txt59.Name = "txt59"
        Me.txt59.ReadOnly = True
        Me.txt59.Size = New System.Drawing.Size(240, 56)
        Me.txt59.TabIndex = 9
        Me.txt59.Text = "txt59"
        '
        'txt58
        '
        Me.txt58.BackColor = System.Drawing.SystemColors.Window
        Me.txt58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt58.Location = New System.Drawing.Point(0, 448)
        Me.txt58.Multiline = True
        Me.txt58.Name = "txt58"
        Me.txt58.ReadOnly = True
        Me.txt58.Size = New System.Drawing.Size(240, 56)
        Me.txt58.TabIndex = 8
        Me.txt58.Text = "txt58"
        '
        'txt57
        '
        Me.txt57.BackColor = System.Drawing.SystemColors.Window
        Me.txt57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt57.Location = New System.Drawing.Point(0, 392)
        Me.txt57.Multiline = True
        Me.txt57.Name = "txt57"
        Me.txt57.ReadOnly = True
        Me.txt57.Size = New System.Drawing.Size(240, 56)
        Me.txt57.TabIndex = 7
        Me.txt57.Text = "txt57"
        '
        'txt56
        '
        Me.txt56.BackColor = System.Drawing.SystemColors.Window
        Me.txt56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt56.Location = New System.Drawing.Point(0, 336)
        Me.txt56.Multiline = True
        Me.txt56.Name = "txt56"
        Me.txt56.ReadOnly = True
        Me.txt56.Size = New System.Drawing.Size(240, 56)
        Me.txt56.TabIndex = 6
        Me.txt56.Text = "txt56"
        '
        'txt55
        '
        Me.txt55.BackColor = System.Drawing.SystemColors.Window
        Me.txt55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt55.Location = New System.Drawing.Point(0, 280)
        Me.txt55.Multiline = True
        Me.txt55.Name = "txt55"
        Me.txt55.ReadOnly = True
        Me.txt55.Size = New System.Drawing.Size(240, 56)
        Me.txt55.TabIndex = 5
        Me.txt55.Text = "txt55"
        '
        'txt54
        '
        Me.txt54.BackColor = System.Drawing.SystemColors.Window
        Me.txt54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt54.Location = New System.Drawing.Point(0, 224)
        Me.txt54.Multiline = True
        Me.txt54.Name = "txt54"
        Me.txt54.ReadOnly = True
        Me.txt54.Size = New System.Drawing.Size(240, 56)
        Me.txt54.TabIndex = 4
        Me.txt54.Text = "txt54"
        '
        'txt53
        '
        Me.txt53.BackColor = System.Drawing.SystemColors.Window
        Me.txt53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt53.Location = New System.Drawing.Point(0, 168)
        Me.txt53.Multiline = True
        Me.txt53.Name = "txt53"
        Me.txt53.ReadOnly = True
        Me.txt53.Size = New System.Drawing.Size(240, 56)
        Me.txt53.TabIndex = 3
        Me.txt53.Text = "txt53"
        '
        'txt52
        '
        Me.txt52.BackColor = System.Drawing.SystemColors.Window
        Me.txt52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt52.Location = New System.Drawing.Point(0, 112)
        Me.txt52.Multiline = True
        Me.txt52.Name = "txt52"
        Me.txt52.ReadOnly = True
        Me.txt52.Size = New System.Drawing.Size(240, 56)
        Me.txt52.TabIndex = 2
        Me.txt52.Text = "txt52"
        '
        'txt51
        '
        Me.txt51.BackColor = System.Drawing.SystemColors.Window
        Me.txt51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt51.Location = New System.Drawing.Point(0, 56)
        Me.txt51.Multiline = True
        Me.txt51.Name = "txt51"
        Me.txt51.ReadOnly = True
        Me.txt51.Size = New System.Drawing.Size(240, 56)
        Me.txt51.TabIndex = 1
        Me.txt51.Text = "txt51"
        '
        'txt50
        '
        Me.txt50.BackColor = System.Drawing.SystemColors.Window
        Me.txt50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt50.Location = New System.Drawing.Point(0, 0)
        Me.txt50.Multiline = True
        Me.txt50.Name = "txt50"
        Me.txt50.ReadOnly = True
        Me.txt50.Size = New System.Drawing.Size(240, 56)
        Me.txt50.TabIndex = 0
        Me.txt50.Text = "txt50"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txt49)
        Me.Panel2.Controls.Add(Me.txt48)
        Me.Panel2.Controls.Add(Me.txt47)
        Me.Panel2.Controls.Add(Me.txt46)
        Me.Panel2.Controls.Add(Me.txt45)
        Me.Panel2.Controls.Add(Me.txt44)
        Me.Panel2.Controls.Add(Me.txt43)
        Me.Panel2.Controls.Add(Me.txt42)
        Me.Panel2.Controls.Add(Me.txt41)
        Me.Panel2.Controls.Add(Me.txt40)
        Me.Panel2.Location = New System.Drawing.Point(249, 168)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 560)
        Me.Panel2.TabIndex = 36
        '
        'txt49
        '
        Me.txt49.BackColor = System.Drawing.SystemColors.Window
        Me.txt49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt49.Location = New System.Drawing.Point(0, 504)
        Me.txt49.Multiline = True
        Me.txt49.Name = "txt49"
        Me.txt49.ReadOnly = True
        Me.txt49.Size = New System.Drawing.Size(240, 56)
        Me.txt49.TabIndex = 9
        Me.txt49.Text = "txt49"
        '
        'txt48
        '
        Me.txt48.BackColor = System.Drawing.SystemColors.Window
        Me.txt48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt48.Location = New System.Drawing.Point(0, 448)
        Me.txt48.Multiline = True
        Me.txt48.Name = "txt48"
        Me.txt48.ReadOnly = True
        Me.txt48.Size = New System.Drawing.Size(240, 56)
        Me.txt48.TabIndex = 8
        Me.txt48.Text = "txt48"
        '
        'txt47
        '
        Me.txt47.BackColor = System.Drawing.SystemColors.Window
        Me.txt47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt47.Location = New System.Drawing.Point(0, 392)
        Me.txt47.Multiline = True
        Me.txt47.Name = "txt47"
        Me.txt47.ReadOnly = True
        Me.txt47.Size = New System.Drawing.Size(240, 56)
        Me.txt47.TabIndex = 7
        Me.txt47.Text = "txt47"
        '
        'txt46
        '
        Me.txt46.BackColor = System.Drawing.SystemColors.Window
        Me.txt46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt46.Location = New System.Drawing.Point(0, 336)
        Me.txt46.Multiline = True
        Me.txt46.Name = "txt46"
        Me.txt46.ReadOnly = True
        Me.txt46.Size = New System.Drawing.Size(240, 56)
        Me.txt46.TabIndex = 6
        Me.txt46.Text = "txt46"
        '
        'txt45
        '
        Me.txt45.BackColor = System.Drawing.SystemColors.Window
        Me.txt45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt45.Location = New System.Drawing.Point(0, 280)
        Me.txt45.Multiline = True
        Me.txt45.Name = "txt45"
        Me.txt45.ReadOnly = True
        Me.txt45.Size = New System.Drawing.Size(240, 56)
        Me.txt45.TabIndex = 5
        Me.txt45.Text = "txt45"
        '
        'txt44
        '
        Me.txt44.BackColor = System.Drawing.SystemColors.Window
        Me.txt44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt44.Location = New System.Drawing.Point(0, 224)
        Me.txt44.Multiline = True
        Me.txt44.Name = "txt44"
        Me.txt44.ReadOnly = True
        Me.txt44.Size = New System.Drawing.Size(240, 56)
        Me.txt44.TabIndex = 4
        Me.txt44.Text = "txt44"
        '
        'txt43
        '
        Me.txt43.BackColor = System.Drawing.SystemColors.Window
        Me.txt43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt43.Location = New System.Drawing.Point(0, 168)
        Me.txt43.Multiline = True
        Me.txt43.Name = "txt43"
        Me.txt43.ReadOnly = True
        Me.txt43.Size = New System.Drawing.Size(240, 56)
        Me.txt43.TabIndex = 3
        Me.txt43.Text = "txt43"
        '
        'txt42
        '
        Me.txt42.BackColor = System.Drawing.SystemColors.Window
        Me.txt42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt42.Location = New System.Drawing.Point(0, 112)
        Me.txt42.Multiline = True
        Me.txt42.Name = "txt42"
        Me.txt42.ReadOnly = True
        Me.txt42.Size = New System.Drawing.Size(240, 56)
        Me.txt42.TabIndex = 2
        Me.txt42.Text = "txt42"
        '
        'txt41
        '
        Me.txt41.BackColor = System.Drawing.SystemColors.Window
        Me.txt41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt41.Location = New System.Drawing.Point(0, 56)
        Me.txt41.Multiline = True
        Me.txt41.Name = "txt41"
        Me.txt41.ReadOnly = True
        Me.txt41.Size = New System.Drawing.Size(240, 56)
        Me.txt41.TabIndex = 1
        Me.txt41.Text = "txt41"
        '
        'txt40
        '
        Me.txt40.BackColor = System.Drawing.SystemColors.Window
        Me.txt40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt40.Location = New System.Drawing.Point(0, 0)
        Me.txt40.Multiline = True
        Me.txt40.Name = "txt40"
        Me.txt40.ReadOnly = True
        Me.txt40.Size = New System.Drawing.Size(240, 56)
        Me.txt40.TabIndex = 0
        Me.txt40.Text = "txt40"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txt39)
        Me.Panel1.Controls.Add(Me.txt38)
        Me.Panel1.Controls.Add(Me.txt37)
        Me.Panel1.Controls.Add(Me.txt36)
        Me.Panel1.Controls.Add(Me.txt35)
        Me.Panel1.Controls.Add(Me.txt34)
        Me.Panel1.Controls.Add(Me.txt33)
        Me.Panel1.Controls.Add(Me.txt32)
        Me.Panel1.Controls.Add(Me.txt31)
        Me.Panel1.Controls.Add(Me.txt30)
        Me.Panel1.Location = New System.Drawing.Point(9, 168)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 560)
        Me.Panel1.TabIndex = 35
        '
        'txt39
        '
        Me.txt39.BackColor = System.Drawing.SystemColors.Window
        Me.txt39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt39.Location = New System.Drawing.Point(0, 504)
        Me.txt39.Multiline = True
        Me.txt39.Name = "txt39"
        Me.txt39.ReadOnly = True
        Me.txt39.Size = New System.Drawing.Size(240, 56)
        Me.txt39.TabIndex = 9
        Me.txt39.Text = "txt39"
        '
        'txt38
        '
        Me.txt38.BackColor = System.Drawing.SystemColors.Window
        Me.txt38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt38.Location = New System.Drawing.Point(0, 448)
        Me.txt38.Multiline = True
        Me.txt38.Name = "txt38"
        Me.txt38.ReadOnly = True
        Me.txt38.Size = New System.Drawing.Size(240, 56)
        Me.txt38.TabIndex = 8
        Me.txt38.Text = "txt38"
        '
        'txt37
        '
        Me.txt37.BackColor = System.Drawing.SystemColors.Window
        Me.txt37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt37.Location = New System.Drawing.Point(0, 392)
        Me.txt37.Multiline = True
        Me.txt37.Name = "txt37"
        Me.txt37.ReadOnly = True
        Me.txt37.Size = New System.Drawing.Size(240, 56)
        Me.txt37.TabIndex = 7
        Me.txt37.Text = "txt37"
        '
        'txt36
        '
        Me.txt36.BackColor = System.Drawing.SystemColors.Window
        Me.txt36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt36.Location = New System.Drawing.Point(0, 336)
        Me.txt36.Multiline = True
        Me.txt36.Name = "txt36"
        Me.txt36.ReadOnly = True
        Me.txt36.Size = New System.Drawing.Size(240, 56)
        Me.txt36.TabIndex = 6
        Me.txt36.Text = "txt36"
        '
        'txt35
        '
        Me.txt35.BackColor = System.Drawing.SystemColors.Window
        Me.txt35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt35.Location = New System.Drawing.Point(0, 280)
        Me.txt35.Multiline = True
        Me.txt35.Name = "txt35"
        Me.txt35.ReadOnly = True
        Me.txt35.Size = New System.Drawing.Size(240, 56)
        Me.txt35.TabIndex = 5
        Me.txt35.Text = "txt35"
        '
        'txt34
        '
        Me.txt34.BackColor = System.Drawing.SystemColors.Window
        Me.txt34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt34.Location = New System.Drawing.Point(0, 224)
        Me.txt34.Multiline = True
        Me.txt34.Name = "txt34"
        Me.txt34.ReadOnly = True
        Me.txt34.Size = New System.Drawing.Size(240, 56)
        Me.txt34.TabIndex = 4
        Me.txt34.Text = "txt34"
        '
        'txt33
        '
        Me.txt33.BackColor = System.Drawing.SystemColors.Window
        Me.txt33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt33.Location = New System.Drawing.Point(0, 168)
        Me.txt33.Multiline = True
        Me.txt33.Name = "txt33"
        Me.txt33.ReadOnly = True
        Me.txt33.Size = New System.Drawing.Size(240, 56)
        Me.txt33.TabIndex = 3
        Me.txt33.Text = "txt33"
        '
        'txt32
        '
        Me.txt32.BackColor = System.Drawing.SystemColors.Window
        Me.txt32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt32.Location = New System.Drawing.Point(0, 112)
        Me.txt32.Multiline = True
        Me.txt32.Name = "txt32"
        Me.txt32.ReadOnly = True
        Me.txt32.Size = New System.Drawing.Size(240, 56)
        Me.txt32.TabIndex = 2
        Me.txt32.Text = "txt32"
        '
        'txt31
        '
        Me.txt31.BackColor = System.Drawing.SystemColors.Window
        Me.txt31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt31.Location = New System.Drawing.Point(0, 56)
        Me.txt31.Multiline = True
        Me.txt31.Name = "txt31"
        Me.txt31.ReadOnly = True
        Me.txt31.Size = New System.Drawing.Size(240, 56)
        Me.txt31.TabIndex = 1
        Me.txt31.Text = "txt31"
        '
        'txt30
        '
        Me.txt30.BackColor = System.Drawing.SystemColors.Window
        Me.txt30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt30.Location = New System.Drawing.Point(0, 0)
        Me.txt30.Multiline = True
        Me.txt30.Name = "txt30"
        Me.txt30.ReadOnly = True
        Me.txt30.Size = New System.Drawing.Size(240, 56)
        Me.txt30.TabIndex = 0
        Me.txt30.Text = "txt30"
        '
        'lblSubClass
        '
        Me.lblSubClass.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblSubClass.Location = New System.Drawing.Point(99, 156)
        Me.lblSubClass.Name = "lblSubClass"
        Me.lblSubClass.Size = New System.Drawing.Size(60, 12)
        Me.lblSubClass.TabIndex = 41
        Me.lblSubClass.Text = "Подкласс"
        Me.lblSubClass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGroup
        '
        Me.lblGroup.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblGroup.Location = New System.Drawing.Point(339, 156)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(60, 12)
        Me.lblGroup.TabIndex = 42
        Me.lblGroup.Text = "Группа"
        Me.lblGroup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSubGroup
        '
        Me.lblSubGroup.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblSubGroup.Location = New System.Drawing.Point(576, 156)
        Me.lblSubGroup.Name = "lblSubGroup"
        Me.lblSubGroup.Size = New System.Drawing.Size(60, 12)
        Me.lblSubGroup.TabIndex = 44
        Me.lblSubGroup.Text = "Подгруппа"
        Me.lblSubGroup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblType
        '
        Me.lblType.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblType.Location = New System.Drawing.Point(819, 156)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(60, 12)
        Me.lblType.TabIndex = 43
        Me.lblType.Text = "Вид"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSubClass
        '
        Me.txtSubClass.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubClass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubClass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSubClass.Location = New System.Drawing.Point(69, 72)
        Me.txtSubClass.Name = "txtSubClass"
        Me.txtSubClass.ReadOnly = True
        Me.txtSubClass.Size = New System.Drawing.Size(900, 21)
        Me.txtSubClass.TabIndex = 47
        Me.txtSubClass.Text = "TextBox1"
        Me.txtSubClass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGroup
        '
        Me.txtGroup.BackColor = System.Drawing.SystemColors.Window
        Me.txtGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtGroup.Location = New System.Drawing.Point(69, 93)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.ReadOnly = True
        Me.txtGroup.Size = New System.Drawing.Size(900, 21)
        Me.txtGroup.TabIndex = 48
        Me.txtGroup.Text = "TextBox2"
        Me.txtGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtType.Location = New System.Drawing.Point(69, 135)
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.Size = New System.Drawing.Size(900, 21)
        Me.txtType.TabIndex = 50
        Me.txtType.Text = "TextBox3"
        Me.txtType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubGroup
        '
        Me.txtSubGroup.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSubGroup.Location = New System.Drawing.Point(69, 114)
        Me.txtSubGroup.Name = "txtSubGroup"
        Me.txtSubGroup.ReadOnly = True
        Me.txtSubGroup.Size = New System.Drawing.Size(900, 21)
        Me.txtSubGroup.TabIndex = 49
        Me.txtSubGroup.Text = "TextBox4"
        Me.txtSubGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCode
        '
        Me.lblCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblCode.Location = New System.Drawing.Point(603, 3)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(90, 27)
        Me.lblCode.TabIndex = 40
        Me.lblCode.Text = "Код"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(9, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 21)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Подкласс"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(9, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 21)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Группа"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(9, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 21)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Подгруппа"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(9, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 21)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Вид"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(891, 27)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(72, 31)
        Me.btnExit.TabIndex = 51
        Me.btnExit.Text = "Выход"
        '
        'chkEdit
        '
        Me.chkEdit.Location = New System.Drawing.Point(729, 36)
        Me.chkEdit.Name = "chkEdit"
        Me.chkEdit.Size = New System.Drawing.Size(48, 15)
        Me.chkEdit.TabIndex = 52
        Me.chkEdit.Text = "Edit"
        '
        'frmClassifer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(978, 735)
        Me.Controls.Add(Me.chkEdit)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.txtSubGroup)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.txtSubClass)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.cmbClass)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtNaimClass)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblSubClass)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.lblSubGroup)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClassifer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Классификатор ЕСКД"
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents txtNaimClass As System.Windows.Forms.TextBox
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txt69 As System.Windows.Forms.TextBox
    Friend WithEvents txt68 As System.Windows.Forms.TextBox
    Friend WithEvents txt67 As System.Windows.Forms.TextBox
    Friend WithEvents txt66 As System.Windows.Forms.TextBox
    Friend WithEvents lblSubGroup As System.Windows.Forms.Label
    Friend WithEvents txt65 As System.Windows.Forms.TextBox
    Friend WithEvents txt64 As System.Windows.Forms.TextBox
    Friend WithEvents txt63 As System.Windows.Forms.TextBox
    Friend WithEvents txt62 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSubClass As System.Windows.Forms.Label
    Friend WithEvents txt30 As System.Windows.Forms.TextBox
    Friend WithEvents txt31 As System.Windows.Forms.TextBox
    Friend WithEvents txt32 As System.Windows.Forms.TextBox
    Friend WithEvents txt33 As System.Windows.Forms.TextBox
    Friend WithEvents txt34 As System.Windows.Forms.TextBox
    Friend WithEvents txt35 As System.Windows.Forms.TextBox
    Friend WithEvents txt36 As System.Windows.Forms.TextBox
    Friend WithEvents txt37 As System.Windows.Forms.TextBox
    Friend WithEvents txt38 As System.Windows.Forms.TextBox
    Friend WithEvents txt39 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txt40 As System.Windows.Forms.TextBox
    Friend WithEvents txt41 As System.Windows.Forms.TextBox
    Friend WithEvents txt42 As System.Windows.Forms.TextBox
    Friend WithEvents txt43 As System.Windows.Forms.TextBox
    Friend WithEvents txt44 As System.Windows.Forms.TextBox
    Friend WithEvents txt45 As System.Windows.Forms.TextBox
    Friend WithEvents txt46 As System.Windows.Forms.TextBox
    Friend WithEvents txt47 As System.Windows.Forms.TextBox
    Friend WithEvents txt48 As System.Windows.Forms.TextBox
    Friend WithEvents txt49 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txt50 As System.Windows.Forms.TextBox
    Friend WithEvents txt51 As System.Windows.Forms.TextBox
    Friend WithEvents txt52 As System.Windows.Forms.TextBox
    Friend WithEvents txt53 As System.Windows.Forms.TextBox
    Friend WithEvents cmbClass As System.Windows.Forms.ComboBox
    Friend WithEvents txt54 As System.Windows.Forms.TextBox
    Friend WithEvents txt55 As System.Windows.Forms.TextBox
    Friend WithEvents txt56 As System.Windows.Forms.TextBox
    Friend WithEvents txt57 As System.Windows.Forms.TextBox
    Friend WithEvents txt58 As System.Windows.Forms.TextBox
    Friend WithEvents txt59 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txt60 As System.Windows.Forms.TextBox
    Friend WithEvents txt61 As System.Windows.Forms.TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSubClass As System.Windows.Forms.TextBox
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents txtSubGroup As System.Windows.Forms.TextBox
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents chkEdit As System.Windows.Forms.CheckBox
End Class
