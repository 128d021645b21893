<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormActivation
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormActivation))
        Me.Panel2 = New BlueActivity.Controls.AlphaGradientPanel
        Me.ColorWithAlpha1 = New BlueActivity.Controls.ColorWithAlpha
        Me.ColorWithAlpha2 = New BlueActivity.Controls.ColorWithAlpha
        Me.btnActive = New EnhancedGlassButton.GlassButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New EnhancedGlassButton.GlassButton
        Me.btnUnlock = New EnhancedGlassButton.GlassButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.logoShock = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.Panel3 = New BlueActivity.Controls.AlphaGradientPanel
        Me.ColorWithAlpha3 = New BlueActivity.Controls.ColorWithAlpha
        Me.ColorWithAlpha4 = New BlueActivity.Controls.ColorWithAlpha
        Me.btnBack = New EnhancedGlassButton.GlassButton
        Me.btnCopy = New EnhancedGlassButton.GlassButton
        Me.TxtEncrypt = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel4 = New BlueActivity.Controls.AlphaGradientPanel
        Me.ColorWithAlpha5 = New BlueActivity.Controls.ColorWithAlpha
        Me.ColorWithAlpha6 = New BlueActivity.Controls.ColorWithAlpha
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnPaste = New EnhancedGlassButton.GlassButton
        Me.btnSubmit = New EnhancedGlassButton.GlassButton
        Me.btnback1 = New EnhancedGlassButton.GlassButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtEnter = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel5 = New BlueActivity.Controls.AlphaGradientPanel
        Me.ColorWithAlpha7 = New BlueActivity.Controls.ColorWithAlpha
        Me.ColorWithAlpha8 = New BlueActivity.Controls.ColorWithAlpha
        Me.GlassButton1 = New EnhancedGlassButton.GlassButton
        Me.btnGo = New EnhancedGlassButton.GlassButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.btnHelp = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.logoShock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Border = True
        Me.Panel2.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel2.Colors.Add(Me.ColorWithAlpha1)
        Me.Panel2.Colors.Add(Me.ColorWithAlpha2)
        Me.Panel2.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.Panel2.Controls.Add(Me.btnActive)
        Me.Panel2.Controls.Add(Me.btnCancel)
        Me.Panel2.Controls.Add(Me.btnUnlock)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.CornerRadius = 20
        Me.Panel2.Corners = CType(15, BlueActivity.Controls.Corner)
        Me.Panel2.Gradient = True
        Me.Panel2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.Panel2.GradientOffset = 1.0!
        Me.Panel2.GradientSize = New System.Drawing.Size(0, 0)
        Me.Panel2.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.Panel2.Grayscale = False
        Me.Panel2.Image = Nothing
        Me.Panel2.ImageAlpha = 75
        Me.Panel2.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.Panel2.ImagePosition = BlueActivity.Controls.ImagePosition.MiddleCenter
        Me.Panel2.ImageSize = New System.Drawing.Size(48, 48)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Rounded = True
        '
        'ColorWithAlpha1
        '
        Me.ColorWithAlpha1.Alpha = 255
        Me.ColorWithAlpha1.Color = System.Drawing.Color.LemonChiffon
        Me.ColorWithAlpha1.Parent = Me.Panel2
        '
        'ColorWithAlpha2
        '
        Me.ColorWithAlpha2.Alpha = 255
        Me.ColorWithAlpha2.Color = System.Drawing.Color.White
        Me.ColorWithAlpha2.Parent = Me.Panel2
        '
        'btnActive
        '
        Me.btnActive.BackColor = System.Drawing.Color.DarkOrange
        Me.btnActive.CornerRadius = 12
        Me.btnActive.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnActive, "btnActive")
        Me.btnActive.ForeColor = System.Drawing.Color.Black
        Me.btnActive.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnActive.ImageList = Me.ImageList1
        Me.btnActive.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnActive.Name = "btnActive"
        Me.btnActive.ShineColor = System.Drawing.Color.FloralWhite
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "0104.ico")
        Me.ImageList1.Images.SetKeyName(1, "0110.ico")
        Me.ImageList1.Images.SetKeyName(2, "arrowright_green_64_h.ico")
        Me.ImageList1.Images.SetKeyName(3, "arrowleft_green_64_h.ico")
        Me.ImageList1.Images.SetKeyName(4, "paste_clipboard_64_h.ico")
        Me.ImageList1.Images.SetKeyName(5, "0066.ico")
        Me.ImageList1.Images.SetKeyName(6, "copy_clipboard_64_h.ico")
        Me.ImageList1.Images.SetKeyName(7, "Interrogation.png")
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.btnCancel.CornerRadius = 12
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.ImageList = Me.ImageList1
        Me.btnCancel.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.ShineColor = System.Drawing.Color.FloralWhite
        '
        'btnUnlock
        '
        Me.btnUnlock.BackColor = System.Drawing.Color.DarkOrange
        Me.btnUnlock.CornerRadius = 12
        Me.btnUnlock.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnUnlock, "btnUnlock")
        Me.btnUnlock.ForeColor = System.Drawing.Color.Black
        Me.btnUnlock.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnUnlock.ImageList = Me.ImageList1
        Me.btnUnlock.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.ShineColor = System.Drawing.Color.FloralWhite
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Name = "Label9"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.logoShock)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'logoShock
        '
        resources.ApplyResources(Me.logoShock, "logoShock")
        Me.logoShock.Name = "logoShock"
        Me.logoShock.OcxState = CType(resources.GetObject("logoShock.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Border = True
        Me.Panel3.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel3.Colors.Add(Me.ColorWithAlpha3)
        Me.Panel3.Colors.Add(Me.ColorWithAlpha4)
        Me.Panel3.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.Panel3.Controls.Add(Me.btnBack)
        Me.Panel3.Controls.Add(Me.btnCopy)
        Me.Panel3.Controls.Add(Me.TxtEncrypt)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.CornerRadius = 20
        Me.Panel3.Corners = CType(15, BlueActivity.Controls.Corner)
        Me.Panel3.Gradient = True
        Me.Panel3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.Panel3.GradientOffset = 1.0!
        Me.Panel3.GradientSize = New System.Drawing.Size(0, 0)
        Me.Panel3.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.Panel3.Grayscale = False
        Me.Panel3.Image = Nothing
        Me.Panel3.ImageAlpha = 75
        Me.Panel3.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.Panel3.ImagePosition = BlueActivity.Controls.ImagePosition.MiddleCenter
        Me.Panel3.ImageSize = New System.Drawing.Size(48, 48)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Rounded = True
        '
        'ColorWithAlpha3
        '
        Me.ColorWithAlpha3.Alpha = 255
        Me.ColorWithAlpha3.Color = System.Drawing.Color.LemonChiffon
        Me.ColorWithAlpha3.Parent = Me.Panel3
        '
        'ColorWithAlpha4
        '
        Me.ColorWithAlpha4.Alpha = 255
        Me.ColorWithAlpha4.Color = System.Drawing.Color.White
        Me.ColorWithAlpha4.Parent = Me.Panel3
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.DarkOrange
        Me.btnBack.CornerRadius = 12
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnBack, "btnBack")
        Me.btnBack.ForeColor = System.Drawing.Color.Black
        Me.btnBack.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBack.ImageList = Me.ImageList1
        Me.btnBack.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnBack.Name = "btnBack"
        Me.btnBack.ShineColor = System.Drawing.Color.FloralWhite
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.DarkOrange
        Me.btnCopy.CornerRadius = 12
        Me.btnCopy.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnCopy, "btnCopy")
        Me.btnCopy.ForeColor = System.Drawing.Color.Black
        Me.btnCopy.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCopy.ImageList = Me.ImageList1
        Me.btnCopy.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.ShineColor = System.Drawing.Color.FloralWhite
        '
        'TxtEncrypt
        '
        Me.TxtEncrypt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEncrypt, "TxtEncrypt")
        Me.TxtEncrypt.Name = "TxtEncrypt"
        Me.TxtEncrypt.ReadOnly = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Border = True
        Me.Panel4.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel4.Colors.Add(Me.ColorWithAlpha5)
        Me.Panel4.Colors.Add(Me.ColorWithAlpha6)
        Me.Panel4.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.Panel4.Controls.Add(Me.TextBox1)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.btnPaste)
        Me.Panel4.Controls.Add(Me.btnSubmit)
        Me.Panel4.Controls.Add(Me.btnback1)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.TxtEnter)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.CornerRadius = 20
        Me.Panel4.Corners = CType(15, BlueActivity.Controls.Corner)
        Me.Panel4.Gradient = True
        Me.Panel4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.Panel4.GradientOffset = 1.0!
        Me.Panel4.GradientSize = New System.Drawing.Size(0, 0)
        Me.Panel4.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.Panel4.Grayscale = False
        Me.Panel4.Image = Nothing
        Me.Panel4.ImageAlpha = 75
        Me.Panel4.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.Panel4.ImagePosition = BlueActivity.Controls.ImagePosition.MiddleCenter
        Me.Panel4.ImageSize = New System.Drawing.Size(48, 48)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Rounded = True
        '
        'ColorWithAlpha5
        '
        Me.ColorWithAlpha5.Alpha = 255
        Me.ColorWithAlpha5.Color = System.Drawing.Color.LemonChiffon
        Me.ColorWithAlpha5.Parent = Me.Panel4
        '
        'ColorWithAlpha6
        '
        Me.ColorWithAlpha6.Alpha = 255
        Me.ColorWithAlpha6.Color = System.Drawing.Color.White
        Me.ColorWithAlpha6.Parent = Me.Panel4
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Name = "Label2"
        '
        'btnPaste
        '
        Me.btnPaste.BackColor = System.Drawing.Color.DarkOrange
        Me.btnPaste.CornerRadius = 12
        Me.btnPaste.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnPaste, "btnPaste")
        Me.btnPaste.ForeColor = System.Drawing.Color.Black
        Me.btnPaste.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPaste.ImageList = Me.ImageList1
        Me.btnPaste.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.ShineColor = System.Drawing.Color.FloralWhite
        '
        'btnSubmit
        '
        Me.btnSubmit.BackColor = System.Drawing.Color.DarkOrange
        Me.btnSubmit.CornerRadius = 12
        Me.btnSubmit.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnSubmit, "btnSubmit")
        Me.btnSubmit.ForeColor = System.Drawing.Color.Black
        Me.btnSubmit.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSubmit.ImageList = Me.ImageList1
        Me.btnSubmit.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.ShineColor = System.Drawing.Color.FloralWhite
        '
        'btnback1
        '
        Me.btnback1.BackColor = System.Drawing.Color.DarkOrange
        Me.btnback1.CornerRadius = 12
        Me.btnback1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnback1, "btnback1")
        Me.btnback1.ForeColor = System.Drawing.Color.Black
        Me.btnback1.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnback1.ImageList = Me.ImageList1
        Me.btnback1.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnback1.Name = "btnback1"
        Me.btnback1.ShineColor = System.Drawing.Color.FloralWhite
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'TxtEnter
        '
        Me.TxtEnter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEnter, "TxtEnter")
        Me.TxtEnter.Name = "TxtEnter"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Name = "Label11"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Border = True
        Me.Panel5.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel5.Colors.Add(Me.ColorWithAlpha7)
        Me.Panel5.Colors.Add(Me.ColorWithAlpha8)
        Me.Panel5.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.Panel5.Controls.Add(Me.GlassButton1)
        Me.Panel5.Controls.Add(Me.btnGo)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.RadioButton4)
        Me.Panel5.Controls.Add(Me.RadioButton3)
        Me.Panel5.Controls.Add(Me.RadioButton2)
        Me.Panel5.Controls.Add(Me.RadioButton1)
        Me.Panel5.CornerRadius = 20
        Me.Panel5.Corners = CType(15, BlueActivity.Controls.Corner)
        Me.Panel5.Gradient = True
        Me.Panel5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.Panel5.GradientOffset = 1.0!
        Me.Panel5.GradientSize = New System.Drawing.Size(0, 0)
        Me.Panel5.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.Panel5.Grayscale = False
        Me.Panel5.Image = Nothing
        Me.Panel5.ImageAlpha = 75
        Me.Panel5.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.Panel5.ImagePosition = BlueActivity.Controls.ImagePosition.MiddleCenter
        Me.Panel5.ImageSize = New System.Drawing.Size(48, 48)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Rounded = True
        '
        'ColorWithAlpha7
        '
        Me.ColorWithAlpha7.Alpha = 255
        Me.ColorWithAlpha7.Color = System.Drawing.Color.LemonChiffon
        Me.ColorWithAlpha7.Parent = Me.Panel5
        '
        'ColorWithAlpha8
        '
        Me.ColorWithAlpha8.Alpha = 255
        Me.ColorWithAlpha8.Color = System.Drawing.Color.White
        Me.ColorWithAlpha8.Parent = Me.Panel5
        '
        'GlassButton1
        '
        Me.GlassButton1.BackColor = System.Drawing.Color.DarkOrange
        Me.GlassButton1.CornerRadius = 12
        Me.GlassButton1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.GlassButton1, "GlassButton1")
        Me.GlassButton1.ForeColor = System.Drawing.Color.Black
        Me.GlassButton1.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GlassButton1.ImageList = Me.ImageList1
        Me.GlassButton1.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.GlassButton1.Name = "GlassButton1"
        Me.GlassButton1.ShineColor = System.Drawing.Color.FloralWhite
        '
        'btnGo
        '
        Me.btnGo.BackColor = System.Drawing.Color.DarkOrange
        Me.btnGo.CornerRadius = 12
        Me.btnGo.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnGo, "btnGo")
        Me.btnGo.ForeColor = System.Drawing.Color.Black
        Me.btnGo.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnGo.ImageList = Me.ImageList1
        Me.btnGo.InnerBorderColor = System.Drawing.Color.DarkOrange
        Me.btnGo.Name = "btnGo"
        Me.btnGo.ShineColor = System.Drawing.Color.FloralWhite
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Checked = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.ImageList = Me.ImageList2
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Interrogation.png")
        Me.ImageList2.Images.SetKeyName(1, "Information.png")
        Me.ImageList2.Images.SetKeyName(2, "Help and Support.png")
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Name = "Label7"
        '
        'FormActivation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FormActivation"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.logoShock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha1 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha2 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents logoShock As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents Panel3 As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha3 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha4 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents TxtEncrypt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha5 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha6 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtEnter As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As BlueActivity.Controls.AlphaGradientPanel
    Friend WithEvents ColorWithAlpha7 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents ColorWithAlpha8 As BlueActivity.Controls.ColorWithAlpha
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnGo As EnhancedGlassButton.GlassButton
    Friend WithEvents GlassButton1 As EnhancedGlassButton.GlassButton
    Friend WithEvents btnback1 As EnhancedGlassButton.GlassButton
    Friend WithEvents btnSubmit As EnhancedGlassButton.GlassButton
    Friend WithEvents btnPaste As EnhancedGlassButton.GlassButton
    Friend WithEvents btnCopy As EnhancedGlassButton.GlassButton
    Friend WithEvents btnBack As EnhancedGlassButton.GlassButton
    Friend WithEvents btnUnlock As EnhancedGlassButton.GlassButton
    Friend WithEvents btnCancel As EnhancedGlassButton.GlassButton
    Friend WithEvents btnActive As EnhancedGlassButton.GlassButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
