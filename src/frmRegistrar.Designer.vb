Partial Class frmRegistrar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblNaim As System.Windows.Forms.Label
    Friend WithEvents lblInde As System.Windows.Forms.Label
    Friend WithEvents lblDesi As System.Windows.Forms.Label
    Friend WithEvents btnReg As System.Windows.Forms.Button
    Friend WithEvents txtInde As System.Windows.Forms.TextBox
    Friend WithEvents txtNaim As System.Windows.Forms.TextBox
    Friend WithEvents txtDesi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents itmFile As System.Windows.Forms.MenuItem
    Friend WithEvents itmExit As System.Windows.Forms.MenuItem
    Friend WithEvents txtRegNum As System.Windows.Forms.TextBox
    Friend WithEvents itmClassifer As System.Windows.Forms.MenuItem
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents cmbFloat As System.Windows.Forms.ComboBox
    Friend WithEvents txtFirm As System.Windows.Forms.TextBox
    Friend WithEvents txtPrim As System.Windows.Forms.TextBox
    Friend WithEvents grdRegis As System.Windows.Forms.DataGrid
    Friend WithEvents itmView As System.Windows.Forms.MenuItem
    Friend WithEvents itmRegi As System.Windows.Forms.MenuItem
    Friend WithEvents itmSett As System.Windows.Forms.MenuItem
    Friend WithEvents itmDesi As System.Windows.Forms.MenuItem
    Friend WithEvents btnRegi As System.Windows.Forms.Button
    Friend WithEvents itmAbout As System.Windows.Forms.MenuItem
    Friend WithEvents itmManual As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblPrim As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegistrar))
        Me.lblNaim = New System.Windows.Forms.Label()
        Me.lblInde = New System.Windows.Forms.Label()
        Me.lblDesi = New System.Windows.Forms.Label()
        Me.cmbFloat = New System.Windows.Forms.ComboBox()
        Me.btnReg = New System.Windows.Forms.Button()
        Me.grdRegis = New System.Windows.Forms.DataGrid()
        Me.txtPrim = New System.Windows.Forms.TextBox()
        Me.lblPrim = New System.Windows.Forms.Label()
        Me.txtInde = New System.Windows.Forms.TextBox()
        Me.txtNaim = New System.Windows.Forms.TextBox()
        Me.txtDesi = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.itmFile = New System.Windows.Forms.MenuItem()
        Me.itmExit = New System.Windows.Forms.MenuItem()
        Me.itmView = New System.Windows.Forms.MenuItem()
        Me.itmRegi = New System.Windows.Forms.MenuItem()
        Me.itmClassifer = New System.Windows.Forms.MenuItem()
        Me.itmSett = New System.Windows.Forms.MenuItem()
        Me.itmDesi = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.itmManual = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.itmAbout = New System.Windows.Forms.MenuItem()
        Me.txtFirm = New System.Windows.Forms.TextBox()
        Me.txtRegNum = New System.Windows.Forms.TextBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.btnRegi = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdRegis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNaim
        '
        Me.lblNaim.Location = New System.Drawing.Point(8, 30)
        Me.lblNaim.Name = "lblNaim"
        Me.lblNaim.Size = New System.Drawing.Size(88, 21)
        Me.lblNaim.TabIndex = 0
        Me.lblNaim.Text = "Наименование"
        Me.lblNaim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInde
        '
        Me.lblInde.Location = New System.Drawing.Point(8, 9)
        Me.lblInde.Name = "lblInde"
        Me.lblInde.Size = New System.Drawing.Size(88, 21)
        Me.lblInde.TabIndex = 0
        Me.lblInde.Text = "Индекс проекта"
        Me.lblInde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDesi
        '
        Me.lblDesi.Location = New System.Drawing.Point(8, 51)
        Me.lblDesi.Name = "lblDesi"
        Me.lblDesi.Size = New System.Drawing.Size(88, 21)
        Me.lblDesi.TabIndex = 0
        Me.lblDesi.Text = "Фамилия"
        Me.lblDesi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFloat
        '
        Me.cmbFloat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbFloat.Location = New System.Drawing.Point(234, 93)
        Me.cmbFloat.MaxDropDownItems = 20
        Me.cmbFloat.Name = "cmbFloat"
        Me.cmbFloat.Size = New System.Drawing.Size(48, 21)
        Me.cmbFloat.Sorted = True
        Me.cmbFloat.TabIndex = 8
        '
        'btnReg
        '
        Me.btnReg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReg.Location = New System.Drawing.Point(369, 39)
        Me.btnReg.Name = "btnReg"
        Me.btnReg.Size = New System.Drawing.Size(96, 30)
        Me.btnReg.TabIndex = 5
        Me.btnReg.Text = "Регистрировать"
        '
        'grdRegis
        '
        Me.grdRegis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdRegis.CaptionText = "Реестр обозначений"
        Me.grdRegis.DataMember = ""
        Me.grdRegis.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdRegis.Location = New System.Drawing.Point(9, 114)
        Me.grdRegis.Name = "grdRegis"
        Me.grdRegis.PreferredColumnWidth = 100
        Me.grdRegis.ReadOnly = True
        Me.grdRegis.RowHeadersVisible = False
        Me.grdRegis.RowHeaderWidth = 15
        Me.grdRegis.Size = New System.Drawing.Size(504, 154)
        Me.grdRegis.TabIndex = 9
        '
        'txtPrim
        '
        Me.txtPrim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPrim.Location = New System.Drawing.Point(96, 72)
        Me.txtPrim.Name = "txtPrim"
        Me.txtPrim.Size = New System.Drawing.Size(198, 21)
        Me.txtPrim.TabIndex = 3
        Me.txtPrim.Text = ""
        '
        'lblPrim
        '
        Me.lblPrim.Location = New System.Drawing.Point(8, 72)
        Me.lblPrim.Name = "lblPrim"
        Me.lblPrim.Size = New System.Drawing.Size(88, 21)
        Me.lblPrim.TabIndex = 0
        Me.lblPrim.Text = "Примечание"
        Me.lblPrim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInde
        '
        Me.txtInde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtInde.Location = New System.Drawing.Point(96, 9)
        Me.txtInde.Name = "txtInde"
        Me.txtInde.Size = New System.Drawing.Size(198, 21)
        Me.txtInde.TabIndex = 0
        Me.txtInde.Text = ""
        '
        'txtNaim
        '
        Me.txtNaim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNaim.Location = New System.Drawing.Point(96, 30)
        Me.txtNaim.Name = "txtNaim"
        Me.txtNaim.Size = New System.Drawing.Size(198, 21)
        Me.txtNaim.TabIndex = 1
        Me.txtNaim.Text = ""
        '
        'txtDesi
        '
        Me.txtDesi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtDesi.Location = New System.Drawing.Point(96, 51)
        Me.txtDesi.Name = "txtDesi"
        Me.txtDesi.Size = New System.Drawing.Size(198, 21)
        Me.txtDesi.TabIndex = 2
        Me.txtDesi.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(450, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(8, 21)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(375, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(8, 21)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmFile, Me.itmView, Me.itmSett, Me.MenuItem3})
        '
        'itmFile
        '
        Me.itmFile.Index = 0
        Me.itmFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmExit})
        Me.itmFile.Text = "Файл"
        '
        'itmExit
        '
        Me.itmExit.Index = 0
        Me.itmExit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.itmExit.Text = "Выход"
        '
        'itmView
        '
        Me.itmView.Index = 1
        Me.itmView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmRegi, Me.itmClassifer})
        Me.itmView.Text = "Вид"
        '
        'itmRegi
        '
        Me.itmRegi.Index = 0
        Me.itmRegi.Text = "Реестр обозначений"
        '
        'itmClassifer
        '
        Me.itmClassifer.Index = 1
        Me.itmClassifer.Text = "Классификатор ЕСКД"
        '
        'itmSett
        '
        Me.itmSett.Index = 2
        Me.itmSett.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmDesi})
        Me.itmSett.Text = "Настройка"
        '
        'itmDesi
        '
        Me.itmDesi.Index = 0
        Me.itmDesi.Text = "АвтоФамилия"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmManual, Me.MenuItem5, Me.itmAbout})
        Me.MenuItem3.Text = "Справка"
        '
        'itmManual
        '
        Me.itmManual.Index = 0
        Me.itmManual.Text = "Описание"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "-"
        '
        'itmAbout
        '
        Me.itmAbout.Index = 2
        Me.itmAbout.Text = "О программе..."
        '
        'txtFirm
        '
        Me.txtFirm.BackColor = System.Drawing.SystemColors.Control
        Me.txtFirm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFirm.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFirm.Location = New System.Drawing.Point(321, 9)
        Me.txtFirm.Name = "txtFirm"
        Me.txtFirm.ReadOnly = True
        Me.txtFirm.Size = New System.Drawing.Size(56, 22)
        Me.txtFirm.TabIndex = 11
        Me.txtFirm.Text = "ЕСНА"
        Me.txtFirm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRegNum
        '
        Me.txtRegNum.BackColor = System.Drawing.SystemColors.Control
        Me.txtRegNum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRegNum.Enabled = False
        Me.txtRegNum.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRegNum.ForeColor = System.Drawing.Color.Blue
        Me.txtRegNum.Location = New System.Drawing.Point(456, 9)
        Me.txtRegNum.Name = "txtRegNum"
        Me.txtRegNum.ReadOnly = True
        Me.txtRegNum.Size = New System.Drawing.Size(40, 22)
        Me.txtRegNum.TabIndex = 13
        Me.txtRegNum.Text = "XXX"
        Me.txtRegNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCode
        '
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtCode.Location = New System.Drawing.Point(384, 9)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(64, 22)
        Me.txtCode.TabIndex = 24
        Me.txtCode.Text = ""
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnRegi
        '
        Me.btnRegi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRegi.Location = New System.Drawing.Point(369, 84)
        Me.btnRegi.Name = "btnRegi"
        Me.btnRegi.Size = New System.Drawing.Size(96, 9)
        Me.btnRegi.TabIndex = 32
        '
        'frmRegistrar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(522, 277)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtRegNum)
        Me.Controls.Add(Me.txtFirm)
        Me.Controls.Add(Me.txtInde)
        Me.Controls.Add(Me.txtPrim)
        Me.Controls.Add(Me.txtNaim)
        Me.Controls.Add(Me.txtDesi)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grdRegis)
        Me.Controls.Add(Me.btnReg)
        Me.Controls.Add(Me.lblNaim)
        Me.Controls.Add(Me.lblInde)
        Me.Controls.Add(Me.lblDesi)
        Me.Controls.Add(Me.cmbFloat)
        Me.Controls.Add(Me.lblPrim)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnRegi)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmRegistrar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Регистратор ЕСКД"
        CType(Me.grdRegis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
