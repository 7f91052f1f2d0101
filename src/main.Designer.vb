<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.WebBrowser1 = New WebKit.WebKitBrowser()
        Me.toolbar = New System.Windows.Forms.ToolStrip()
        Me.HomePage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Indietro = New System.Windows.Forms.ToolStripButton()
        Me.Avanti = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.urlBar = New System.Windows.Forms.ToolStripTextBox()
        Me.Go = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Aggiorna = New System.Windows.Forms.ToolStripButton()
        Me.Interrompi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.GoogleBox = New System.Windows.Forms.ToolStripTextBox()
        Me.GoogleSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Info = New System.Windows.Forms.ToolStripButton()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.toolbar.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonPanel.Controls.Add(Me.toolbar)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(826, 669)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.WebBrowser1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 31)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(826, 638)
        Me.KryptonPanel1.TabIndex = 1
        '
        'WebBrowser1
        '
        Me.WebBrowser1.BackColor = System.Drawing.Color.White
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(826, 638)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("http://www.google.it", System.UriKind.Absolute)
        '
        'toolbar
        '
        Me.toolbar.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.toolbar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolbar.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.toolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomePage, Me.ToolStripSeparator1, Me.Indietro, Me.Avanti, Me.ToolStripSeparator2, Me.urlBar, Me.Go, Me.ToolStripSeparator3, Me.Aggiorna, Me.Interrompi, Me.ToolStripSeparator4, Me.GoogleBox, Me.GoogleSearch, Me.ToolStripSeparator5, Me.Info})
        Me.toolbar.Location = New System.Drawing.Point(0, 0)
        Me.toolbar.Name = "toolbar"
        Me.toolbar.Size = New System.Drawing.Size(826, 31)
        Me.toolbar.TabIndex = 0
        Me.toolbar.Text = "ToolStrip1"
        '
        'HomePage
        '
        Me.HomePage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HomePage.Image = CType(resources.GetObject("HomePage.Image"), System.Drawing.Image)
        Me.HomePage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HomePage.Name = "HomePage"
        Me.HomePage.Size = New System.Drawing.Size(28, 28)
        Me.HomePage.Text = "Home Page"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'Indietro
        '
        Me.Indietro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Indietro.Image = CType(resources.GetObject("Indietro.Image"), System.Drawing.Image)
        Me.Indietro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Indietro.Name = "Indietro"
        Me.Indietro.Size = New System.Drawing.Size(28, 28)
        Me.Indietro.Text = "Back"
        '
        'Avanti
        '
        Me.Avanti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Avanti.Image = CType(resources.GetObject("Avanti.Image"), System.Drawing.Image)
        Me.Avanti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Avanti.Name = "Avanti"
        Me.Avanti.Size = New System.Drawing.Size(28, 28)
        Me.Avanti.Text = "Forward"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'urlBar
        '
        Me.urlBar.Name = "urlBar"
        Me.urlBar.Size = New System.Drawing.Size(400, 31)
        Me.urlBar.Text = "http://www.google.com"
        '
        'Go
        '
        Me.Go.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Go.Image = CType(resources.GetObject("Go.Image"), System.Drawing.Image)
        Me.Go.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Go.Name = "Go"
        Me.Go.Size = New System.Drawing.Size(28, 28)
        Me.Go.Text = "Go!"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'Aggiorna
        '
        Me.Aggiorna.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Aggiorna.Image = CType(resources.GetObject("Aggiorna.Image"), System.Drawing.Image)
        Me.Aggiorna.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Aggiorna.Name = "Aggiorna"
        Me.Aggiorna.Size = New System.Drawing.Size(28, 28)
        Me.Aggiorna.Text = "Refresh"
        '
        'Interrompi
        '
        Me.Interrompi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Interrompi.Image = CType(resources.GetObject("Interrompi.Image"), System.Drawing.Image)
        Me.Interrompi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Interrompi.Name = "Interrompi"
        Me.Interrompi.Size = New System.Drawing.Size(28, 28)
        Me.Interrompi.Text = "Stop"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'GoogleBox
        '
        Me.GoogleBox.Name = "GoogleBox"
        Me.GoogleBox.Size = New System.Drawing.Size(150, 31)
        Me.GoogleBox.Text = "Google"
        '
        'GoogleSearch
        '
        Me.GoogleSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GoogleSearch.Image = CType(resources.GetObject("GoogleSearch.Image"), System.Drawing.Image)
        Me.GoogleSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GoogleSearch.Name = "GoogleSearch"
        Me.GoogleSearch.Size = New System.Drawing.Size(28, 28)
        Me.GoogleSearch.Text = "Search with Google"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'Info
        '
        Me.Info.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Info.Image = CType(resources.GetObject("Info.Image"), System.Drawing.Image)
        Me.Info.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Info.Name = "Info"
        Me.Info.Size = New System.Drawing.Size(28, 28)
        Me.Info.Text = "Info"
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 669)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TELVOVIO Web Surfer 6"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.toolbar.ResumeLayout(False)
        Me.toolbar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents WebBrowser1 As WebKit.WebKitBrowser
    Friend WithEvents toolbar As System.Windows.Forms.ToolStrip
    Friend WithEvents HomePage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Indietro As System.Windows.Forms.ToolStripButton
    Friend WithEvents Avanti As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents urlBar As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Go As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Aggiorna As System.Windows.Forms.ToolStripButton
    Friend WithEvents Interrompi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GoogleBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents GoogleSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Info As System.Windows.Forms.ToolStripButton
End Class
