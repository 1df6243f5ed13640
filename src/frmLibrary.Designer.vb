Partial Class frmLibrary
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
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents objTreeView As System.Windows.Forms.TreeView
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCreated As System.Windows.Forms.Label
    Friend WithEvents lblAttributes As System.Windows.Forms.Label
    Friend WithEvents lblLastAccess As System.Windows.Forms.Label
    Friend WithEvents lblLastWrite As System.Windows.Forms.Label
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Line1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Print As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Line2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindows As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_About As System.Windows.Forms.MenuItem
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents mnuEdit_Undo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Line1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Cut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Copy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Paste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Delete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Line2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_SelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_New As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Open As System.Windows.Forms.MenuItem
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents mnuFile_Refresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Line3 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.objTreeView = New System.Windows.Forms.TreeView()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblCreated = New System.Windows.Forms.Label()
        Me.lblAttributes = New System.Windows.Forms.Label()
        Me.lblLastAccess = New System.Windows.Forms.Label()
        Me.lblLastWrite = New System.Windows.Forms.Label()
        Me.mnuMain = New System.Windows.Forms.MainMenu()
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuFile_New = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Open = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Line1 = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Print = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Line2 = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Refresh = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Line3 = New System.Windows.Forms.MenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.MenuItem()
        Me.mnuEdit = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Undo = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Line1 = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Cut = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Copy = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Paste = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Delete = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_Line2 = New System.Windows.Forms.MenuItem()
        Me.mnuEdit_SelectAll = New System.Windows.Forms.MenuItem()
        Me.mnuTools = New System.Windows.Forms.MenuItem()
        Me.mnuWindows = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHelp_About = New System.Windows.Forms.MenuItem()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(11, 142)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(72, 23)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "Edit"
        '
        'ofd
        '
        Me.ofd.Filter = "Text files|*.txt|All files|*.*"
        Me.ofd.Multiselect = True
        '
        'txtData
        '
        Me.txtData.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtData.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(8, 216)
        Me.txtData.Multiline = True
        Me.txtData.Name = "txtData"
        Me.txtData.ReadOnly = True
        Me.txtData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtData.Size = New System.Drawing.Size(1000, 492)
        Me.txtData.TabIndex = 19
        Me.txtData.Text = ""
        '
        'objTreeView
        '
        Me.objTreeView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.objTreeView.ImageIndex = -1
        Me.objTreeView.Location = New System.Drawing.Point(88, 8)
        Me.objTreeView.Name = "objTreeView"
        Me.objTreeView.SelectedImageIndex = -1
        Me.objTreeView.Size = New System.Drawing.Size(600, 200)
        Me.objTreeView.TabIndex = 20
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(712, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(288, 17)
        Me.lblName.TabIndex = 21
        Me.lblName.Text = "Name:"
        '
        'lblCreated
        '
        Me.lblCreated.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreated.Location = New System.Drawing.Point(712, 42)
        Me.lblCreated.Name = "lblCreated"
        Me.lblCreated.Size = New System.Drawing.Size(288, 17)
        Me.lblCreated.TabIndex = 22
        Me.lblCreated.Text = "Created:"
        '
        'lblAttributes
        '
        Me.lblAttributes.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttributes.Location = New System.Drawing.Point(712, 120)
        Me.lblAttributes.Name = "lblAttributes"
        Me.lblAttributes.Size = New System.Drawing.Size(288, 17)
        Me.lblAttributes.TabIndex = 25
        Me.lblAttributes.Text = "Attributes:"
        '
        'lblLastAccess
        '
        Me.lblLastAccess.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastAccess.Location = New System.Drawing.Point(712, 146)
        Me.lblLastAccess.Name = "lblLastAccess"
        Me.lblLastAccess.Size = New System.Drawing.Size(288, 17)
        Me.lblLastAccess.TabIndex = 26
        Me.lblLastAccess.Text = "Last Access:"
        '
        'lblLastWrite
        '
        Me.lblLastWrite.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastWrite.Location = New System.Drawing.Point(712, 172)
        Me.lblLastWrite.Name = "lblLastWrite"
        Me.lblLastWrite.Size = New System.Drawing.Size(288, 17)
        Me.lblLastWrite.TabIndex = 27
        Me.lblLastWrite.Text = "Last Write:"
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuTools, Me.mnuWindows, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile_New, Me.mnuFile_Open, Me.mnuFile_Line1, Me.mnuFile_Print, _
                    Me.mnuFile_Line2, Me.mnuFile_Refresh, Me.mnuFile_Line3, Me.mnuFile_Exit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFile_New
        '
        Me.mnuFile_New.Index = 0
        Me.mnuFile_New.Text = "&New"
        '
        'mnuFile_Open
        '
        Me.mnuFile_Open.Index = 1
        Me.mnuFile_Open.Text = "&Open"
        '
        'mnuFile_Line1
        '
        Me.mnuFile_Line1.Index = 2
        Me.mnuFile_Line1.Text = "-"
        '
        'mnuFile_Print
        '
        Me.mnuFile_Print.Index = 3
        Me.mnuFile_Print.Text = "&Print"
        '
        'mnuFile_Line2
        '
        Me.mnuFile_Line2.Index = 4
        Me.mnuFile_Line2.Text = "-"
        '
        'mnuFile_Refresh
        '
        Me.mnuFile_Refresh.Index = 5
        Me.mnuFile_Refresh.Text = "Refres&h"
        '
        'mnuFile_Line3
        '
        Me.mnuFile_Line3.Index = 6
        Me.mnuFile_Line3.Text = "-"
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Index = 7
        Me.mnuFile_Exit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdit_Undo, Me.mnuEdit_Line1, Me.mnuEdit_Cut, Me.mnuEdit_Copy, _
                    Me.mnuEdit_Paste, Me.mnuEdit_Delete, Me.mnuEdit_Line2, Me.mnuEdit_SelectAll})
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEdit_Undo
        '
        Me.mnuEdit_Undo.Index = 0
        Me.mnuEdit_Undo.Text = "&Undo"
        '
        'mnuEdit_Line1
        '
        Me.mnuEdit_Line1.Index = 1
        Me.mnuEdit_Line1.Text = "-"
        '
        'mnuEdit_Cut
        '
        Me.mnuEdit_Cut.Index = 2
        Me.mnuEdit_Cut.Text = "&Cut"
        '
        'mnuEdit_Copy
        '
        Me.mnuEdit_Copy.Index = 3
        Me.mnuEdit_Copy.Text = "C&opy"
        '
        'mnuEdit_Paste
        '
        Me.mnuEdit_Paste.Index = 4
        Me.mnuEdit_Paste.Text = "Pa&ste"
        '
        'mnuEdit_Delete
        '
        Me.mnuEdit_Delete.Index = 5
        Me.mnuEdit_Delete.Text = "&Delete"
        '
        'mnuEdit_Line2
        '
        Me.mnuEdit_Line2.Index = 6
        Me.mnuEdit_Line2.Text = "-"
        '
        'mnuEdit_SelectAll
        '
        Me.mnuEdit_SelectAll.Index = 7
        Me.mnuEdit_SelectAll.Text = "Sellect &All"
        '
        'mnuTools
        '
        Me.mnuTools.Index = 2
        Me.mnuTools.Text = "&Tools"
        '
        'mnuWindows
        '
        Me.mnuWindows.Index = 3
        Me.mnuWindows.Text = "&Windows"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp_About})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelp_About
        '
        Me.mnuHelp_About.Index = 0
        Me.mnuHelp_About.Text = "&About"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(11, 101)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 23)
        Me.btnAdd.TabIndex = 28
        Me.btnAdd.Text = "Add"
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(11, 183)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(72, 23)
        Me.btnRefresh.TabIndex = 29
        Me.btnRefresh.Text = "Refresh"
        '
        'frmLibrary
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.ClientSize = New System.Drawing.Size(1016, 713)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblLastWrite)
        Me.Controls.Add(Me.lblLastAccess)
        Me.Controls.Add(Me.lblAttributes)
        Me.Controls.Add(Me.lblCreated)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.objTreeView)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.btnEdit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(448, 350)
        Me.Name = "frmLibrary"
        Me.Text = "Text File Browser"
        Me.ResumeLayout(False)

    End Sub

End Class
