Partial Friend Class AboutFrm
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
Public Sub New()
	MyBase.New()
	If m_vb6FormDefInstance Is Nothing Then
		If m_InitializingDefInstance Then
			m_vb6FormDefInstance = Me
		Else
			Try 
				'For the start-up form, the first instance created is the default instance.
				If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
					m_vb6FormDefInstance = Me
				End If
			Catch
			End Try
		End If
	End If
	'This call is required by the Windows Form Designer.
	InitializeComponent()
End Sub
'Form overrides dispose to clean up the component list.
Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
	If Disposing Then
		If Not components Is Nothing Then
			components.Dispose()
		End If
	End If
	MyBase.Dispose(Disposing)
End Sub
'Required by the Windows Form Designer
Private components As System.ComponentModel.IContainer
Public WithEvents lblVersion As System.Windows.Forms.Label
Public WithEvents lblCopyright As System.Windows.Forms.Label
Public WithEvents cmdOK As System.Windows.Forms.Button
Friend WithEvents butLicense As System.Windows.Forms.Button
   Friend WithEvents labWarning As System.Windows.Forms.Label
   Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
   Public WithEvents Line1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
'NOTE: The following procedure is required by the Windows Form Designer
'It can be modified using the Windows Form Designer.
'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
	Me.components = New System.ComponentModel.Container
	Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutFrm))
	Me.Line1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
	Me.lblVersion = New System.Windows.Forms.Label
	Me.lblCopyright = New System.Windows.Forms.Label
	Me.cmdOK = New System.Windows.Forms.Button
	Me.butLicense = New System.Windows.Forms.Button
	Me.labWarning = New System.Windows.Forms.Label
	Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
	CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
	Me.SuspendLayout()
	'
	'lblVersion
	'
	Me.lblVersion.AutoSize = True
	Me.lblVersion.BackColor = System.Drawing.Color.Transparent
	Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
	Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.lblVersion.ForeColor = System.Drawing.Color.Sienna
	Me.lblVersion.Location = New System.Drawing.Point(183, 100)
	Me.lblVersion.Name = "lblVersion"
	Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.lblVersion.Size = New System.Drawing.Size(69, 14)
	Me.lblVersion.TabIndex = 14
	Me.lblVersion.Text = "Version 2.0"
	Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
	'
	'lblCopyright
	'
	Me.lblCopyright.AutoSize = True
	Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
	Me.lblCopyright.Cursor = System.Windows.Forms.Cursors.Default
	Me.lblCopyright.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.lblCopyright.ForeColor = System.Drawing.Color.Sienna
	Me.lblCopyright.Location = New System.Drawing.Point(183, 116)
	Me.lblCopyright.Name = "lblCopyright"
	Me.lblCopyright.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.lblCopyright.Size = New System.Drawing.Size(88, 14)
	Me.lblCopyright.TabIndex = 15
	Me.lblCopyright.Text = "Copyright 2008"
	'
	'cmdOK
	'
	Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
	Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
	Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
	Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
	Me.cmdOK.Location = New System.Drawing.Point(449, 187)
	Me.cmdOK.Name = "cmdOK"
	Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.cmdOK.Size = New System.Drawing.Size(83, 23)
	Me.cmdOK.TabIndex = 16
	Me.cmdOK.Text = "OK"
	Me.cmdOK.UseVisualStyleBackColor = False
	'
	'butLicense
	'
	Me.butLicense.Location = New System.Drawing.Point(449, 155)
	Me.butLicense.Name = "butLicense"
	Me.butLicense.Size = New System.Drawing.Size(83, 23)
	Me.butLicense.TabIndex = 17
	Me.butLicense.Text = "License..."
	Me.butLicense.UseVisualStyleBackColor = True
	'
	'labWarning
	'
	Me.labWarning.BackColor = System.Drawing.Color.Transparent
	Me.labWarning.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.labWarning.ForeColor = System.Drawing.Color.Sienna
	Me.labWarning.Location = New System.Drawing.Point(12, 155)
	Me.labWarning.Name = "labWarning"
	Me.labWarning.Size = New System.Drawing.Size(431, 55)
	Me.labWarning.TabIndex = 18
	Me.labWarning.Text = "Label1"
	'
	'LinkLabel1
	'
	Me.LinkLabel1.AutoSize = True
	Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
	Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.LinkLabel1.Location = New System.Drawing.Point(183, 130)
	Me.LinkLabel1.Name = "LinkLabel1"
	Me.LinkLabel1.Size = New System.Drawing.Size(123, 14)
	Me.LinkLabel1.TabIndex = 19
	Me.LinkLabel1.TabStop = True
	Me.LinkLabel1.Text = "support@mail.example"
	Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
	'
	'AboutFrm
	'
	Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
	Me.BackColor = System.Drawing.SystemColors.Control
	Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
	Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
	Me.ClientSize = New System.Drawing.Size(544, 219)
	Me.Controls.Add(Me.LinkLabel1)
	Me.Controls.Add(Me.labWarning)
	Me.Controls.Add(Me.butLicense)
	Me.Controls.Add(Me.cmdOK)
	Me.Controls.Add(Me.lblCopyright)
	Me.Controls.Add(Me.lblVersion)
	Me.Cursor = System.Windows.Forms.Cursors.Default
	Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
	Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
	Me.KeyPreview = True
	Me.Location = New System.Drawing.Point(156, 129)
	Me.MaximizeBox = False
	Me.MinimizeBox = False
	Me.Name = "AboutFrm"
	Me.RightToLeft = System.Windows.Forms.RightToLeft.No
	Me.ShowInTaskbar = False
	Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
	Me.Text = "About MyApp"
	CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
	Me.ResumeLayout(False)
	Me.PerformLayout()

End Sub
Private Shared m_vb6FormDefInstance As AboutFrm
Private Shared m_InitializingDefInstance As Boolean
Public Shared Property DefInstance() As AboutFrm
	Get
		If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
			m_InitializingDefInstance = True
			m_vb6FormDefInstance = New AboutFrm
			m_InitializingDefInstance = False
		End If
		DefInstance = m_vb6FormDefInstance
	End Get
	Set(ByVal Value As AboutFrm)
		m_vb6FormDefInstance = Value
	End Set
End Property
#End Region
End Class
