<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Empleados", "Employees")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Percepciones y deducciones", "PerceptionsDeductions")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Empresa", "Company")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Usuarios", "Users")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Periodos de pago", "Periods")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Movimientos del periodo", "PeriodMovements")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Nómina", "Payroll")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Reportes", "Reports")
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLeftPanel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBottomPanel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportEmployees = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportPerceptionsDeductions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportPeriodMovements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInverseCalculus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInverseCalculusWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInverseCalculusFortnight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBackupXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebRFC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTableISR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTableSubsidy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTableVacations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProductKey = New System.Windows.Forms.ToolStripMenuItem()
        Me.stsMain = New System.Windows.Forms.StatusStrip()
        Me.stlServeName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stlDatabasePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.lvwLeftMenu = New System.Windows.Forms.ListView()
        Me.imlIcon48 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.lblQuickInfo = New System.Windows.Forms.Label()
        Me.CtrSelectedPeriod = New ObbeVo.CtrlSelectedPeriod()
        Me.pnlChild = New System.Windows.Forms.Panel()
        Me.imlIcon32 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuMain.SuspendLayout()
        Me.stsMain.SuspendLayout()
        Me.pnlMenu.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuTools, Me.mnuTables, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1016, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.mnuClose, Me.mnuFileSeparator, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&Archivo"
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNew.Text = "&Nuevo archivo de empresa..."
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuOpen.Text = "&Abrir archivo de empresa..."
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Text = "&Cerrar archivo de empresa"
        '
        'mnuFileSeparator
        '
        Me.mnuFileSeparator.Name = "mnuFileSeparator"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "&Salir"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLeftPanel, Me.mnuBottomPanel})
        Me.mnuView.Enabled = False
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Text = "&Ver"
        '
        'mnuLeftPanel
        '
        Me.mnuLeftPanel.Checked = True
        Me.mnuLeftPanel.CheckOnClick = True
        Me.mnuLeftPanel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuLeftPanel.Name = "mnuLeftPanel"
        Me.mnuLeftPanel.Text = "Panel &izquierdo"
        '
        'mnuBottomPanel
        '
        Me.mnuBottomPanel.Checked = True
        Me.mnuBottomPanel.CheckOnClick = True
        Me.mnuBottomPanel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuBottomPanel.Name = "mnuBottomPanel"
        Me.mnuBottomPanel.Text = "Panel &inferior"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportEmployees, Me.mnuImportPerceptionsDeductions, Me.mnuImportPeriodMovements, Me.mnuToolsSeparator1, Me.mnuInverseCalculus, Me.mnuInverseCalculusWeek, Me.mnuInverseCalculusFortnight, Me.mnuToolsSeparator2, Me.mnuBackupXML, Me.mnuWebRFC})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Text = "&Herramientas"
        '
        'mnuImportEmployees
        '
        Me.mnuImportEmployees.Enabled = False
        Me.mnuImportEmployees.Name = "mnuImportEmployees"
        Me.mnuImportEmployees.Text = "Importar &empleados..."
        '
        'mnuImportPerceptionsDeductions
        '
        Me.mnuImportPerceptionsDeductions.Enabled = False
        Me.mnuImportPerceptionsDeductions.Name = "mnuImportPerceptionsDeductions"
        Me.mnuImportPerceptionsDeductions.Text = "Importar &percepciones y deducciones..."
        '
        'mnuImportPeriodMovements
        '
        Me.mnuImportPeriodMovements.Enabled = False
        Me.mnuImportPeriodMovements.Name = "mnuImportPeriodMovements"
        Me.mnuImportPeriodMovements.Text = "Importar &movimientos del periodo..."
        '
        'mnuToolsSeparator1
        '
        Me.mnuToolsSeparator1.Name = "mnuToolsSeparator1"
        '
        'mnuInverseCalculus
        '
        Me.mnuInverseCalculus.Enabled = False
        Me.mnuInverseCalculus.Name = "mnuInverseCalculus"
        Me.mnuInverseCalculus.Text = "&Cálculo inverso..."
        '
        'mnuInverseCalculusWeek
        '
        Me.mnuInverseCalculusWeek.Enabled = False
        Me.mnuInverseCalculusWeek.Name = "mnuInverseCalculusWeek"
        Me.mnuInverseCalculusWeek.Text = "Cálculo inverso &semanal..."
        '
        'mnuInverseCalculusFortnight
        '
        Me.mnuInverseCalculusFortnight.Enabled = False
        Me.mnuInverseCalculusFortnight.Name = "mnuInverseCalculusFortnight"
        Me.mnuInverseCalculusFortnight.Text = "Cálculo inverso &quincenal..."
        '
        'mnuToolsSeparator2
        '
        Me.mnuToolsSeparator2.Name = "mnuToolsSeparator2"
        '
        'mnuBackupXML
        '
        Me.mnuBackupXML.Name = "mnuBackupXML"
        Me.mnuBackupXML.Text = "&Respaldos de XML..."
        '
        'mnuWebRFC
        '
        Me.mnuWebRFC.Enabled = False
        Me.mnuWebRFC.Name = "mnuWebRFC"
        Me.mnuWebRFC.Text = "Consulta de &RFC en web"
        '
        'mnuTables
        '
        Me.mnuTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTableISR, Me.mnuTableSubsidy, Me.mnuTableVacations, Me.mnuSettings})
        Me.mnuTables.Enabled = False
        Me.mnuTables.Name = "mnuTables"
        Me.mnuTables.Text = "&Tablas"
        '
        'mnuTableISR
        '
        Me.mnuTableISR.Name = "mnuTableISR"
        Me.mnuTableISR.Text = "Tablas de &ISR..."
        '
        'mnuTableSubsidy
        '
        Me.mnuTableSubsidy.Name = "mnuTableSubsidy"
        Me.mnuTableSubsidy.Text = "Tablas de &subsidio..."
        '
        'mnuTableVacations
        '
        Me.mnuTableVacations.Name = "mnuTableVacations"
        Me.mnuTableVacations.Text = "Tablas de &vacaciones..."
        '
        'mnuSettings
        '
        Me.mnuSettings.Enabled = False
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Text = "&Configuración anual..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProductKey})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "A&yuda"
        '
        'mnuProductKey
        '
        Me.mnuProductKey.Name = "mnuProductKey"
        Me.mnuProductKey.Text = "&Llave de licencia..."
        '
        'stsMain
        '
        Me.stsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stlServeName, Me.stlDatabasePath})
        Me.stsMain.Location = New System.Drawing.Point(0, 712)
        Me.stsMain.Name = "stsMain"
        Me.stsMain.Size = New System.Drawing.Size(1016, 22)
        Me.stsMain.TabIndex = 4
        '
        'stlServeName
        '
        Me.stlServeName.Name = "stlServeName"
        Me.stlServeName.Size = New System.Drawing.Size(0, 17)
        '
        'stlDatabasePath
        '
        Me.stlDatabasePath.Name = "stlDatabasePath"
        Me.stlDatabasePath.Size = New System.Drawing.Size(0, 17)
        '
        'pnlMenu
        '
        Me.pnlMenu.Controls.Add(Me.lvwLeftMenu)
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenu.Location = New System.Drawing.Point(0, 24)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(160, 568)
        Me.pnlMenu.TabIndex = 1
        '
        'lvwLeftMenu
        '
        Me.lvwLeftMenu.Alignment = System.Windows.Forms.ListViewAlignment.Top
        Me.lvwLeftMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lvwLeftMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwLeftMenu.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lvwLeftMenu.ForeColor = System.Drawing.Color.White
        Me.lvwLeftMenu.HideSelection = False
        Me.lvwLeftMenu.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.lvwLeftMenu.LargeImageList = Me.imlIcon48
        Me.lvwLeftMenu.Location = New System.Drawing.Point(0, 0)
        Me.lvwLeftMenu.MultiSelect = False
        Me.lvwLeftMenu.Name = "lvwLeftMenu"
        Me.lvwLeftMenu.Size = New System.Drawing.Size(160, 568)
        Me.lvwLeftMenu.TabIndex = 0
        Me.lvwLeftMenu.UseCompatibleStateImageBehavior = False
        '
        'imlIcon48
        '
        Me.imlIcon48.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlIcon48.ImageSize = New System.Drawing.Size(48, 48)
        Me.imlIcon48.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.lblQuickInfo)
        Me.pnlBottom.Controls.Add(Me.CtrSelectedPeriod)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 592)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1016, 120)
        Me.pnlBottom.TabIndex = 3
        '
        'lblQuickInfo
        '
        Me.lblQuickInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQuickInfo.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblQuickInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblQuickInfo.Name = "lblQuickInfo"
        Me.lblQuickInfo.Padding = New System.Windows.Forms.Padding(8)
        Me.lblQuickInfo.Size = New System.Drawing.Size(416, 120)
        Me.lblQuickInfo.TabIndex = 0
        '
        'CtrSelectedPeriod
        '
        Me.CtrSelectedPeriod.Dock = System.Windows.Forms.DockStyle.Right
        Me.CtrSelectedPeriod.Location = New System.Drawing.Point(416, 0)
        Me.CtrSelectedPeriod.Name = "CtrSelectedPeriod"
        Me.CtrSelectedPeriod.Size = New System.Drawing.Size(600, 120)
        Me.CtrSelectedPeriod.TabIndex = 1
        '
        'pnlChild
        '
        Me.pnlChild.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlChild.Location = New System.Drawing.Point(160, 24)
        Me.pnlChild.Name = "pnlChild"
        Me.pnlChild.Size = New System.Drawing.Size(856, 568)
        Me.pnlChild.TabIndex = 2
        '
        'imlIcon32
        '
        Me.imlIcon32.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlIcon32.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlIcon32.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.pnlChild)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.stsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalleRex Nómina"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.stsMain.ResumeLayout(False)
        Me.stsMain.PerformLayout()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLeftPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBottomPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportEmployees As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportPerceptionsDeductions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportPeriodMovements As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuInverseCalculus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInverseCalculusWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInverseCalculusFortnight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolsSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBackupXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWebRFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTableISR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTableSubsidy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTableVacations As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProductKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents stlServeName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stlDatabasePath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents lvwLeftMenu As System.Windows.Forms.ListView
    Friend WithEvents imlIcon48 As System.Windows.Forms.ImageList
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents lblQuickInfo As System.Windows.Forms.Label
    Friend WithEvents CtrSelectedPeriod As ObbeVo.CtrlSelectedPeriod
    Friend WithEvents pnlChild As System.Windows.Forms.Panel
    Friend WithEvents imlIcon32 As System.Windows.Forms.ImageList
End Class
