<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtResults = New System.Windows.Forms.TextBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.cmdOrderLicense = New System.Windows.Forms.Button()
        Me.cmdOpenImage = New System.Windows.Forms.Button()
        Me.cmdOpenPath = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblSubTitle = New System.Windows.Forms.Label()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.cmdCaptureAsync = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdCapture = New System.Windows.Forms.Button()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.cboImageFormat = New System.Windows.Forms.ComboBox()
        Me.lblImageFormat = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtResults
        '
        Me.txtResults.Location = New System.Drawing.Point(25, 609)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtResults.Size = New System.Drawing.Size(567, 159)
        Me.txtResults.TabIndex = 120
        '
        'progressBar1
        '
        Me.progressBar1.Location = New System.Drawing.Point(25, 231)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(564, 23)
        Me.progressBar1.TabIndex = 119
        '
        'cmdOrderLicense
        '
        Me.cmdOrderLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdOrderLicense.Image = CType(resources.GetObject("cmdOrderLicense.Image"), System.Drawing.Image)
        Me.cmdOrderLicense.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOrderLicense.Location = New System.Drawing.Point(424, 774)
        Me.cmdOrderLicense.Name = "cmdOrderLicense"
        Me.cmdOrderLicense.Size = New System.Drawing.Size(168, 23)
        Me.cmdOrderLicense.TabIndex = 118
        Me.cmdOrderLicense.Text = "Order a license online"
        Me.cmdOrderLicense.UseVisualStyleBackColor = True
        '
        'cmdOpenImage
        '
        Me.cmdOpenImage.Enabled = False
        Me.cmdOpenImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdOpenImage.Location = New System.Drawing.Point(436, 260)
        Me.cmdOpenImage.Name = "cmdOpenImage"
        Me.cmdOpenImage.Size = New System.Drawing.Size(156, 23)
        Me.cmdOpenImage.TabIndex = 117
        Me.cmdOpenImage.Text = "Open Image"
        Me.cmdOpenImage.UseVisualStyleBackColor = True
        '
        'cmdOpenPath
        '
        Me.cmdOpenPath.Location = New System.Drawing.Point(25, 774)
        Me.cmdOpenPath.Name = "cmdOpenPath"
        Me.cmdOpenPath.Size = New System.Drawing.Size(156, 23)
        Me.cmdOpenPath.TabIndex = 116
        Me.cmdOpenPath.Text = "Open Path"
        Me.cmdOpenPath.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(4, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(175, 25)
        Me.lblTitle.TabIndex = 115
        Me.lblTitle.Text = "CSPhantomJS |"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.AutoSize = True
        Me.lblSubTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSubTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTitle.ForeColor = System.Drawing.Color.White
        Me.lblSubTitle.Location = New System.Drawing.Point(178, 16)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(266, 16)
        Me.lblSubTitle.TabIndex = 113
        Me.lblSubTitle.Text = "C# / VB PhantonJS Wrapper for .NET "
        '
        'pictureBox1
        '
        Me.pictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pictureBox1.Location = New System.Drawing.Point(-20, -4)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(957, 45)
        Me.pictureBox1.TabIndex = 112
        Me.pictureBox1.TabStop = False
        '
        'pictureBox2
        '
        Me.pictureBox2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.pictureBox2.Location = New System.Drawing.Point(-10, 4)
        Me.pictureBox2.Name = "pictureBox2"
        Me.pictureBox2.Size = New System.Drawing.Size(957, 45)
        Me.pictureBox2.TabIndex = 114
        Me.pictureBox2.TabStop = False
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(25, 266)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(567, 18)
        Me.lblState.TabIndex = 111
        Me.lblState.Text = "Ready."
        '
        'cmdCaptureAsync
        '
        Me.cmdCaptureAsync.Location = New System.Drawing.Point(463, 191)
        Me.cmdCaptureAsync.Name = "cmdCaptureAsync"
        Me.cmdCaptureAsync.Size = New System.Drawing.Size(126, 23)
        Me.cmdCaptureAsync.TabIndex = 110
        Me.cmdCaptureAsync.Text = "Capture Async"
        Me.cmdCaptureAsync.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(106, 191)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 109
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdCapture
        '
        Me.cmdCapture.Location = New System.Drawing.Point(25, 191)
        Me.cmdCapture.Name = "cmdCapture"
        Me.cmdCapture.Size = New System.Drawing.Size(75, 23)
        Me.cmdCapture.TabIndex = 108
        Me.cmdCapture.Text = "Capture"
        Me.cmdCapture.UseVisualStyleBackColor = True
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(463, 147)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(126, 20)
        Me.txtHeight.TabIndex = 107
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(460, 129)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(38, 13)
        Me.lblHeight.TabIndex = 106
        Me.lblHeight.Text = "Height"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(331, 146)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(126, 20)
        Me.txtWidth.TabIndex = 105
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(328, 129)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(35, 13)
        Me.lblWidth.TabIndex = 104
        Me.lblWidth.Text = "Width"
        '
        'cboImageFormat
        '
        Me.cboImageFormat.FormattingEnabled = True
        Me.cboImageFormat.Items.AddRange(New Object() {"bmp", "gif", "jpg", "png"})
        Me.cboImageFormat.Location = New System.Drawing.Point(25, 146)
        Me.cboImageFormat.Name = "cboImageFormat"
        Me.cboImageFormat.Size = New System.Drawing.Size(283, 21)
        Me.cboImageFormat.TabIndex = 103
        Me.cboImageFormat.Text = "png"
        '
        'lblImageFormat
        '
        Me.lblImageFormat.AutoSize = True
        Me.lblImageFormat.Location = New System.Drawing.Point(22, 129)
        Me.lblImageFormat.Name = "lblImageFormat"
        Me.lblImageFormat.Size = New System.Drawing.Size(71, 13)
        Me.lblImageFormat.TabIndex = 102
        Me.lblImageFormat.Text = "Image Format"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(25, 91)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(564, 20)
        Me.txtURL.TabIndex = 101
        Me.txtURL.Text = "https://cnn.com"
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(22, 74)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(29, 13)
        Me.lblURL.TabIndex = 100
        Me.lblURL.Text = "URL"
        '
        'picPreview
        '
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Location = New System.Drawing.Point(25, 287)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(567, 316)
        Me.picPreview.TabIndex = 99
        Me.picPreview.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 811)
        Me.Controls.Add(Me.txtResults)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.cmdOrderLicense)
        Me.Controls.Add(Me.cmdOpenImage)
        Me.Controls.Add(Me.cmdOpenPath)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblSubTitle)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.pictureBox2)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.cmdCaptureAsync)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdCapture)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.lblWidth)
        Me.Controls.Add(Me.cboImageFormat)
        Me.Controls.Add(Me.lblImageFormat)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.picPreview)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CSPhantomJS VB"
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents txtResults As System.Windows.Forms.TextBox
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents cmdOrderLicense As System.Windows.Forms.Button
    Private WithEvents cmdOpenImage As System.Windows.Forms.Button
    Private WithEvents cmdOpenPath As System.Windows.Forms.Button
    Private WithEvents lblTitle As System.Windows.Forms.Label
    Private WithEvents lblSubTitle As System.Windows.Forms.Label
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents pictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents lblState As System.Windows.Forms.Label
    Private WithEvents cmdCaptureAsync As System.Windows.Forms.Button
    Private WithEvents cmdCancel As System.Windows.Forms.Button
    Private WithEvents cmdCapture As System.Windows.Forms.Button
    Private WithEvents txtHeight As System.Windows.Forms.TextBox
    Private WithEvents lblHeight As System.Windows.Forms.Label
    Private WithEvents txtWidth As System.Windows.Forms.TextBox
    Private WithEvents lblWidth As System.Windows.Forms.Label
    Private WithEvents cboImageFormat As System.Windows.Forms.ComboBox
    Private WithEvents lblImageFormat As System.Windows.Forms.Label
    Private WithEvents txtURL As System.Windows.Forms.TextBox
    Private WithEvents lblURL As System.Windows.Forms.Label
    Private WithEvents picPreview As System.Windows.Forms.PictureBox

End Class
