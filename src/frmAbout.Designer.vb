Partial Class frmAbout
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
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents lblWebLink As System.Windows.Forms.LinkLabel
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblPurpose As System.Windows.Forms.Label
    Friend WithEvents objFlashMonkey As AxShockwaveFlashObjects.AxShockwaveFlash
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.lblAuthor = New System.Windows.Forms.Label
        Me.lblWebLink = New System.Windows.Forms.LinkLabel
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblPurpose = New System.Windows.Forms.Label
        Me.objFlashMonkey = New AxShockwaveFlashObjects.AxShockwaveFlash
        CType(Me.objFlashMonkey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAuthor
        '
        Me.lblAuthor.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthor.Location = New System.Drawing.Point(11, 22)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(267, 23)
        Me.lblAuthor.TabIndex = 0
        Me.lblAuthor.Text = "Developed By:  Alex Sample"
        '
        'lblWebLink
        '
        Me.lblWebLink.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebLink.Location = New System.Drawing.Point(133, 56)
        Me.lblWebLink.Name = "lblWebLink"
        Me.lblWebLink.Size = New System.Drawing.Size(154, 24)
        Me.lblWebLink.TabIndex = 1
        Me.lblWebLink.TabStop = True
        Me.lblWebLink.Text = "www.sampledev.example"
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(132, 88)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(96, 16)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version 1.0"
        '
        'lblPurpose
        '
        Me.lblPurpose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurpose.Location = New System.Drawing.Point(14, 128)
        Me.lblPurpose.Name = "lblPurpose"
        Me.lblPurpose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPurpose.Size = New System.Drawing.Size(272, 112)
        Me.lblPurpose.TabIndex = 3
        Me.lblPurpose.Text = "This is a simple Text Browser enabling you to view an assortment of text files.  " & _
        "Create a folder to consist of a collection of code snippets saved into text form" & _
        "at (.txt).  You can categorize you collection with an array of sub-folders.  Once" & _
        " you have established your code library you can simply browse through your collec" & _
        "tion cut and paste as desired."
        '
        'objFlashMonkey
        '
        Me.objFlashMonkey.Enabled = True
        Me.objFlashMonkey.Location = New System.Drawing.Point(288, 16)
        Me.objFlashMonkey.Name = "objFlashMonkey"
        Me.objFlashMonkey.OcxState = CType(resources.GetObject("objFlashMonkey.OcxState"), System.Windows.Forms.AxHost.State)
        Me.objFlashMonkey.Size = New System.Drawing.Size(280, 232)
        Me.objFlashMonkey.TabIndex = 4
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(576, 266)
        Me.Controls.Add(Me.objFlashMonkey)
        Me.Controls.Add(Me.lblPurpose)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblWebLink)
        Me.Controls.Add(Me.lblAuthor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Text Browser"
        CType(Me.objFlashMonkey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
