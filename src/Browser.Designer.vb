<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Browser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        BrowserWindow = New Microsoft.Web.WebView2.WinForms.WebView2()
        Panel1 = New Panel()
        AddressBox = New TextBox()
        MenuButton = New Button()
        PrivacyButton = New Button()
        Panel1.SuspendLayout()
        SuspendLayout()
        ' 
        ' BrowserWindow
        ' 
        BrowserWindow.Dock = DockStyle.Fill
        BrowserWindow.Location = New Point(0, 48)
        BrowserWindow.Name = "BrowserWindow"
        BrowserWindow.Size = New Size(1200, 752)
        BrowserWindow.TabIndex = 1
        ' 
        ' Panel1
        ' 
        Panel1.Controls.Add(AddressBox)
        Panel1.Controls.Add(MenuButton)
        Panel1.Controls.Add(PrivacyButton)
        Panel1.Dock = DockStyle.Top
        Panel1.Location = New Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(1200, 48)
        Panel1.TabIndex = 0
        ' 
        ' AddressBox
        ' 
        AddressBox.Location = New Point(8, 10)
        AddressBox.Name = "AddressBox"
        AddressBox.Size = New Size(960, 27)
        AddressBox.TabIndex = 0
        ' 
        ' MenuButton
        ' 
        MenuButton.Location = New Point(976, 4)
        MenuButton.Name = "MenuButton"
        MenuButton.Size = New Size(100, 40)
        MenuButton.TabIndex = 1
        MenuButton.Text = "Menu"
        MenuButton.UseVisualStyleBackColor = True
        ' 
        ' PrivacyButton
        ' 
        PrivacyButton.Location = New Point(1084, 4)
        PrivacyButton.Name = "PrivacyButton"
        PrivacyButton.Size = New Size(100, 40)
        PrivacyButton.TabIndex = 2
        PrivacyButton.Text = "Privacy"
        PrivacyButton.UseVisualStyleBackColor = True
        ' 
        ' Browser
        ' 
        AutoScaleDimensions = New SizeF(8F, 20F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1200, 800)
        Controls.Add(BrowserWindow)
        Controls.Add(Panel1)
        Name = "Browser"
        Text = "J-Secure"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents BrowserWindow As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents Panel1 As Panel
    Friend WithEvents AddressBox As TextBox
    Friend WithEvents MenuButton As Button
    Friend WithEvents PrivacyButton As Button
End Class
