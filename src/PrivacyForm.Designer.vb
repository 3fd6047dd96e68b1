<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrivacyForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrivacyForm))
        dgvCookies = New DataGridView()
        Label1 = New Label()
        Button1 = New Button()
        Panel1 = New Panel()
        Button2 = New Button()
        Label2 = New Label()
        PictureBox1 = New PictureBox()
        CType(dgvCookies, ComponentModel.ISupportInitialize).BeginInit()
        Panel1.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' dgvCookies
        ' 
        dgvCookies.BackgroundColor = SystemColors.Control
        dgvCookies.BorderStyle = BorderStyle.Fixed3D
        dgvCookies.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvCookies.Location = New Point(31, 300)
        dgvCookies.Margin = New Padding(3, 4, 3, 4)
        dgvCookies.Name = "dgvCookies"
        dgvCookies.ReadOnly = True
        dgvCookies.RowHeadersWidth = 40
        dgvCookies.Size = New Size(1136, 356)
        dgvCookies.TabIndex = 0
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Segoe UI", 18F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label1.Location = New Point(31, 255)
        Label1.Name = "Label1"
        Label1.Size = New Size(206, 41)
        Label1.TabIndex = 1
        Label1.Text = "Saved cookies"
        ' 
        ' Button1
        ' 
        Button1.BackColor = Color.Red
        Button1.FlatStyle = FlatStyle.Popup
        Button1.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button1.ForeColor = Color.White
        Button1.Location = New Point(31, 675)
        Button1.Margin = New Padding(0)
        Button1.Name = "Button1"
        Button1.Size = New Size(1136, 44)
        Button1.TabIndex = 2
        Button1.Text = "Delete my data"
        Button1.UseVisualStyleBackColor = False
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(255), CByte(247), CByte(187))
        Panel1.Controls.Add(Button2)
        Panel1.Controls.Add(Label2)
        Panel1.Controls.Add(PictureBox1)
        Panel1.Location = New Point(0, 0)
        Panel1.Margin = New Padding(0)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(1195, 235)
        Panel1.TabIndex = 3
        ' 
        ' Button2
        ' 
        Button2.Location = New Point(937, 90)
        Button2.Name = "Button2"
        Button2.Size = New Size(187, 51)
        Button2.TabIndex = 2
        Button2.Text = "Download Pro"
        Button2.UseVisualStyleBackColor = True
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Segoe UI", 15.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label2.Location = New Point(134, 99)
        Label2.Name = "Label2"
        Label2.Size = New Size(684, 37)
        Label2.TabIndex = 1
        Label2.Text = "Not all functions are available in this version of J-Secure!"
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = My.Resources.Resources.warning_icon_172115
        PictureBox1.Location = New Point(76, 85)
        PictureBox1.Margin = New Padding(3, 4, 3, 4)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(51, 71)
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox1.TabIndex = 0
        PictureBox1.TabStop = False
        ' 
        ' PrivacyForm
        ' 
        AutoScaleDimensions = New SizeF(8F, 20F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = SystemColors.Control
        ClientSize = New Size(1195, 749)
        Controls.Add(Panel1)
        Controls.Add(Button1)
        Controls.Add(Label1)
        Controls.Add(dgvCookies)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Margin = New Padding(3, 4, 3, 4)
        MaximizeBox = False
        Name = "PrivacyForm"
        Text = "J-Secure Privacy"
        CType(dgvCookies, ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents dgvCookies As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Button2 As Button
End Class
