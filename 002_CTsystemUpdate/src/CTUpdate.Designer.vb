<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CTUpdate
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
        Me.components = New System.ComponentModel.Container()
        Dim Animation1 As Bunifu.UI.WinForms.BunifuAnimatorNS.Animation = New Bunifu.UI.WinForms.BunifuAnimatorNS.Animation()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CTUpdate))
        Me.BunifuElipse1 = New Bunifu.Framework.UI.BunifuElipse(Me.components)
        Me.CircleProgressbar1 = New Bunifu.Framework.UI.BunifuCircleProgressbar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BunifuTransition1 = New Bunifu.UI.WinForms.BunifuTransition(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BunifuImageButton_Logo = New Bunifu.UI.WinForms.BunifuImageButton()
        Me.Button_10 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_09 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_08 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_07 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_06 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_05 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_04 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_03 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_02 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_01 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Button_head = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuDragControl2 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BunifuElipse1
        '
        Me.BunifuElipse1.ElipseRadius = 20
        Me.BunifuElipse1.TargetControl = Me
        '
        'CircleProgressbar1
        '
        Me.CircleProgressbar1.animated = False
        Me.CircleProgressbar1.animationIterval = 10
        Me.CircleProgressbar1.animationSpeed = 100
        Me.CircleProgressbar1.BackColor = System.Drawing.Color.Transparent
        Me.CircleProgressbar1.BackgroundImage = CType(resources.GetObject("CircleProgressbar1.BackgroundImage"), System.Drawing.Image)
        Me.BunifuTransition1.SetDecoration(Me.CircleProgressbar1, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.CircleProgressbar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CircleProgressbar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CircleProgressbar1.LabelVisible = True
        Me.CircleProgressbar1.LineProgressThickness = 7
        Me.CircleProgressbar1.LineThickness = 1
        Me.CircleProgressbar1.Location = New System.Drawing.Point(101, 25)
        Me.CircleProgressbar1.Margin = New System.Windows.Forms.Padding(7)
        Me.CircleProgressbar1.MaxValue = 100
        Me.CircleProgressbar1.Name = "CircleProgressbar1"
        Me.CircleProgressbar1.ProgressBackColor = System.Drawing.Color.Transparent
        Me.CircleProgressbar1.ProgressColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CircleProgressbar1.Size = New System.Drawing.Size(67, 67)
        Me.CircleProgressbar1.TabIndex = 32
        Me.CircleProgressbar1.Value = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.BunifuTransition1.SetDecoration(Me.Label1, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Label1.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(98, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Updating..."
        '
        'BunifuTransition1
        '
        Me.BunifuTransition1.AnimationType = Bunifu.UI.WinForms.BunifuAnimatorNS.AnimationType.HorizSlide
        Me.BunifuTransition1.Cursor = Nothing
        Animation1.AnimateOnlyDifferences = True
        Animation1.BlindCoeff = CType(resources.GetObject("Animation1.BlindCoeff"), System.Drawing.PointF)
        Animation1.LeafCoeff = 0!
        Animation1.MaxTime = 1.0!
        Animation1.MinTime = 0!
        Animation1.MosaicCoeff = CType(resources.GetObject("Animation1.MosaicCoeff"), System.Drawing.PointF)
        Animation1.MosaicShift = CType(resources.GetObject("Animation1.MosaicShift"), System.Drawing.PointF)
        Animation1.MosaicSize = 0
        Animation1.Padding = New System.Windows.Forms.Padding(0)
        Animation1.RotateCoeff = 0!
        Animation1.RotateLimit = 0!
        Animation1.ScaleCoeff = CType(resources.GetObject("Animation1.ScaleCoeff"), System.Drawing.PointF)
        Animation1.SlideCoeff = CType(resources.GetObject("Animation1.SlideCoeff"), System.Drawing.PointF)
        Animation1.TimeCoeff = 0!
        Animation1.TransparencyCoeff = 0!
        Me.BunifuTransition1.DefaultAnimation = Animation1
        Me.BunifuTransition1.Interval = 16
        Me.BunifuTransition1.MaxAnimationTime = 2500
        Me.BunifuTransition1.TimeStep = 0.04!
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.BunifuImageButton_Logo)
        Me.Panel1.Controls.Add(Me.CircleProgressbar1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.BunifuTransition1.SetDecoration(Me.Panel1, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(268, 138)
        Me.Panel1.TabIndex = 0
        '
        'BunifuImageButton_Logo
        '
        Me.BunifuImageButton_Logo.ActiveImage = Nothing
        Me.BunifuImageButton_Logo.AllowAnimations = True
        Me.BunifuImageButton_Logo.AllowZooming = True
        Me.BunifuImageButton_Logo.BackColor = System.Drawing.Color.Transparent
        Me.BunifuTransition1.SetDecoration(Me.BunifuImageButton_Logo, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.BunifuImageButton_Logo.ErrorImage = CType(resources.GetObject("BunifuImageButton_Logo.ErrorImage"), System.Drawing.Image)
        Me.BunifuImageButton_Logo.FadeWhenInactive = False
        Me.BunifuImageButton_Logo.Flip = Bunifu.UI.WinForms.BunifuImageButton.FlipOrientation.Normal
        Me.BunifuImageButton_Logo.Image = CType(resources.GetObject("BunifuImageButton_Logo.Image"), System.Drawing.Image)
        Me.BunifuImageButton_Logo.ActiveImage = Nothing
        Me.BunifuImageButton_Logo.ImageLocation = Nothing
        Me.BunifuImageButton_Logo.ImageMargin = 20
        Me.BunifuImageButton_Logo.ImageSize = New System.Drawing.Size(40, 40)
        Me.BunifuImageButton_Logo.ImageZoomSize = New System.Drawing.Size(60, 60)
        Me.BunifuImageButton_Logo.InitialImage = CType(resources.GetObject("BunifuImageButton_Logo.InitialImage"), System.Drawing.Image)
        Me.BunifuImageButton_Logo.Location = New System.Drawing.Point(0, 0)
        Me.BunifuImageButton_Logo.Name = "BunifuImageButton_Logo"
        Me.BunifuImageButton_Logo.Rotation = 0
        Me.BunifuImageButton_Logo.ShowActiveImage = True
        Me.BunifuImageButton_Logo.ShowCursorChanges = True
        Me.BunifuImageButton_Logo.ShowImageBorders = True
        Me.BunifuImageButton_Logo.ShowSizeMarkers = False
        Me.BunifuImageButton_Logo.Size = New System.Drawing.Size(60, 60)
        Me.BunifuImageButton_Logo.TabIndex = 34
        Me.BunifuImageButton_Logo.ToolTipText = ""
        Me.BunifuImageButton_Logo.WaitOnLoad = False
        Me.BunifuImageButton_Logo.ImageMargin = 20
        Me.BunifuImageButton_Logo.ZoomSpeed = 10
        '
        'Button_10
        '
        Me.Button_10.Active = False
        Me.Button_10.Activecolor = System.Drawing.Color.Transparent
        Me.Button_10.BackColor = System.Drawing.Color.Transparent
        Me.Button_10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_10.BorderRadius = 0
        Me.Button_10.ButtonText = "BunifuFlatButton13"
        Me.Button_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_10, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_10.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_10.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_10.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_10.Iconimage = Nothing
        Me.Button_10.Iconimage_right = Nothing
        Me.Button_10.Iconimage_right_Selected = Nothing
        Me.Button_10.Iconimage_Selected = Nothing
        Me.Button_10.IconMarginLeft = 0
        Me.Button_10.IconMarginRight = 0
        Me.Button_10.IconRightVisible = False
        Me.Button_10.IconRightZoom = 0R
        Me.Button_10.IconVisible = False
        Me.Button_10.IconZoom = 0.0R
        Me.Button_10.IsTab = False
        Me.Button_10.Location = New System.Drawing.Point(0, 522)
        Me.Button_10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_10.Name = "Button_10"
        Me.Button_10.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_10.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_10.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_10.selected = False
        Me.Button_10.Size = New System.Drawing.Size(268, 28)
        Me.Button_10.TabIndex = 83
        Me.Button_10.Text = "BunifuFlatButton13"
        Me.Button_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_10.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_10.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_10.Visible = False
        '
        'Button_09
        '
        Me.Button_09.Active = False
        Me.Button_09.Activecolor = System.Drawing.Color.Transparent
        Me.Button_09.BackColor = System.Drawing.Color.Transparent
        Me.Button_09.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_09.BorderRadius = 0
        Me.Button_09.ButtonText = "BunifuFlatButton12"
        Me.Button_09.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_09, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_09.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_09.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_09.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_09.Iconimage = Nothing
        Me.Button_09.Iconimage_right = Nothing
        Me.Button_09.Iconimage_right_Selected = Nothing
        Me.Button_09.Iconimage_Selected = Nothing
        Me.Button_09.IconMarginLeft = 0
        Me.Button_09.IconMarginRight = 0
        Me.Button_09.IconRightVisible = False
        Me.Button_09.IconRightZoom = 0R
        Me.Button_09.IconVisible = False
        Me.Button_09.IconZoom = 0.0R
        Me.Button_09.IsTab = False
        Me.Button_09.Location = New System.Drawing.Point(0, 484)
        Me.Button_09.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_09.Name = "Button_09"
        Me.Button_09.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_09.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_09.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_09.selected = False
        Me.Button_09.Size = New System.Drawing.Size(268, 28)
        Me.Button_09.TabIndex = 82
        Me.Button_09.Text = "BunifuFlatButton12"
        Me.Button_09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_09.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_09.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_09.Visible = False
        '
        'Button_08
        '
        Me.Button_08.Active = False
        Me.Button_08.Activecolor = System.Drawing.Color.Transparent
        Me.Button_08.BackColor = System.Drawing.Color.Transparent
        Me.Button_08.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_08.BorderRadius = 0
        Me.Button_08.ButtonText = "BunifuFlatButton2"
        Me.Button_08.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_08, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_08.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_08.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_08.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_08.Iconimage = Nothing
        Me.Button_08.Iconimage_right = Nothing
        Me.Button_08.Iconimage_right_Selected = Nothing
        Me.Button_08.Iconimage_Selected = Nothing
        Me.Button_08.IconMarginLeft = 0
        Me.Button_08.IconMarginRight = 0
        Me.Button_08.IconRightVisible = False
        Me.Button_08.IconRightZoom = 0R
        Me.Button_08.IconVisible = False
        Me.Button_08.IconZoom = 0.0R
        Me.Button_08.IsTab = False
        Me.Button_08.Location = New System.Drawing.Point(0, 446)
        Me.Button_08.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_08.Name = "Button_08"
        Me.Button_08.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_08.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_08.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_08.selected = False
        Me.Button_08.Size = New System.Drawing.Size(268, 28)
        Me.Button_08.TabIndex = 73
        Me.Button_08.Text = "BunifuFlatButton2"
        Me.Button_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_08.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_08.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_08.Visible = False
        '
        'Button_07
        '
        Me.Button_07.Active = False
        Me.Button_07.Activecolor = System.Drawing.Color.Transparent
        Me.Button_07.BackColor = System.Drawing.Color.Transparent
        Me.Button_07.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_07.BorderRadius = 0
        Me.Button_07.ButtonText = "BunifuFlatButton11"
        Me.Button_07.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_07, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_07.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_07.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_07.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_07.Iconimage = Nothing
        Me.Button_07.Iconimage_right = Nothing
        Me.Button_07.Iconimage_right_Selected = Nothing
        Me.Button_07.Iconimage_Selected = Nothing
        Me.Button_07.IconMarginLeft = 0
        Me.Button_07.IconMarginRight = 0
        Me.Button_07.IconRightVisible = False
        Me.Button_07.IconRightZoom = 0R
        Me.Button_07.IconVisible = False
        Me.Button_07.IconZoom = 0.0R
        Me.Button_07.IsTab = False
        Me.Button_07.Location = New System.Drawing.Point(0, 408)
        Me.Button_07.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_07.Name = "Button_07"
        Me.Button_07.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_07.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_07.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_07.selected = False
        Me.Button_07.Size = New System.Drawing.Size(268, 28)
        Me.Button_07.TabIndex = 81
        Me.Button_07.Text = "BunifuFlatButton11"
        Me.Button_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_07.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_07.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_07.Visible = False
        '
        'Button_06
        '
        Me.Button_06.Active = False
        Me.Button_06.Activecolor = System.Drawing.Color.Transparent
        Me.Button_06.BackColor = System.Drawing.Color.Transparent
        Me.Button_06.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_06.BorderRadius = 0
        Me.Button_06.ButtonText = "BunifuFlatButton3"
        Me.Button_06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_06, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_06.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_06.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_06.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_06.Iconimage = Nothing
        Me.Button_06.Iconimage_right = Nothing
        Me.Button_06.Iconimage_right_Selected = Nothing
        Me.Button_06.Iconimage_Selected = Nothing
        Me.Button_06.IconMarginLeft = 0
        Me.Button_06.IconMarginRight = 0
        Me.Button_06.IconRightVisible = False
        Me.Button_06.IconRightZoom = 0R
        Me.Button_06.IconVisible = False
        Me.Button_06.IconZoom = 0.0R
        Me.Button_06.IsTab = False
        Me.Button_06.Location = New System.Drawing.Point(0, 370)
        Me.Button_06.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_06.Name = "Button_06"
        Me.Button_06.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_06.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_06.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_06.selected = False
        Me.Button_06.Size = New System.Drawing.Size(268, 28)
        Me.Button_06.TabIndex = 74
        Me.Button_06.Text = "BunifuFlatButton3"
        Me.Button_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_06.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_06.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_06.Visible = False
        '
        'Button_05
        '
        Me.Button_05.Active = False
        Me.Button_05.Activecolor = System.Drawing.Color.Transparent
        Me.Button_05.BackColor = System.Drawing.Color.Transparent
        Me.Button_05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_05.BorderRadius = 0
        Me.Button_05.ButtonText = "BunifuFlatButton9"
        Me.Button_05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_05, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_05.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_05.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_05.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_05.Iconimage = Nothing
        Me.Button_05.Iconimage_right = Nothing
        Me.Button_05.Iconimage_right_Selected = Nothing
        Me.Button_05.Iconimage_Selected = Nothing
        Me.Button_05.IconMarginLeft = 0
        Me.Button_05.IconMarginRight = 0
        Me.Button_05.IconRightVisible = False
        Me.Button_05.IconRightZoom = 0R
        Me.Button_05.IconVisible = False
        Me.Button_05.IconZoom = 0.0R
        Me.Button_05.IsTab = False
        Me.Button_05.Location = New System.Drawing.Point(0, 332)
        Me.Button_05.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_05.Name = "Button_05"
        Me.Button_05.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_05.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_05.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_05.selected = False
        Me.Button_05.Size = New System.Drawing.Size(268, 28)
        Me.Button_05.TabIndex = 80
        Me.Button_05.Text = "BunifuFlatButton9"
        Me.Button_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_05.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_05.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_05.Visible = False
        '
        'Button_04
        '
        Me.Button_04.Active = False
        Me.Button_04.Activecolor = System.Drawing.Color.Transparent
        Me.Button_04.BackColor = System.Drawing.Color.Transparent
        Me.Button_04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_04.BorderRadius = 0
        Me.Button_04.ButtonText = "BunifuFlatButton4"
        Me.Button_04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_04, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_04.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_04.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_04.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_04.Iconimage = Nothing
        Me.Button_04.Iconimage_right = Nothing
        Me.Button_04.Iconimage_right_Selected = Nothing
        Me.Button_04.Iconimage_Selected = Nothing
        Me.Button_04.IconMarginLeft = 0
        Me.Button_04.IconMarginRight = 0
        Me.Button_04.IconRightVisible = False
        Me.Button_04.IconRightZoom = 0R
        Me.Button_04.IconVisible = False
        Me.Button_04.IconZoom = 0.0R
        Me.Button_04.IsTab = False
        Me.Button_04.Location = New System.Drawing.Point(0, 294)
        Me.Button_04.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_04.Name = "Button_04"
        Me.Button_04.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_04.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_04.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_04.selected = False
        Me.Button_04.Size = New System.Drawing.Size(268, 28)
        Me.Button_04.TabIndex = 75
        Me.Button_04.Text = "BunifuFlatButton4"
        Me.Button_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_04.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_04.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_04.Visible = False
        '
        'Button_03
        '
        Me.Button_03.Active = False
        Me.Button_03.Activecolor = System.Drawing.Color.Transparent
        Me.Button_03.BackColor = System.Drawing.Color.Transparent
        Me.Button_03.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_03.BorderRadius = 0
        Me.Button_03.ButtonText = "BunifuFlatButton8"
        Me.Button_03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_03, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_03.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_03.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_03.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_03.Iconimage = Nothing
        Me.Button_03.Iconimage_right = Nothing
        Me.Button_03.Iconimage_right_Selected = Nothing
        Me.Button_03.Iconimage_Selected = Nothing
        Me.Button_03.IconMarginLeft = 0
        Me.Button_03.IconMarginRight = 0
        Me.Button_03.IconRightVisible = False
        Me.Button_03.IconRightZoom = 0R
        Me.Button_03.IconVisible = False
        Me.Button_03.IconZoom = 0.0R
        Me.Button_03.IsTab = False
        Me.Button_03.Location = New System.Drawing.Point(0, 256)
        Me.Button_03.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_03.Name = "Button_03"
        Me.Button_03.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_03.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_03.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_03.selected = False
        Me.Button_03.Size = New System.Drawing.Size(268, 28)
        Me.Button_03.TabIndex = 79
        Me.Button_03.Text = "BunifuFlatButton8"
        Me.Button_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_03.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_03.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_03.Visible = False
        '
        'Button_02
        '
        Me.Button_02.Active = False
        Me.Button_02.Activecolor = System.Drawing.Color.Transparent
        Me.Button_02.BackColor = System.Drawing.Color.Transparent
        Me.Button_02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_02.BorderRadius = 0
        Me.Button_02.ButtonText = "BunifuFlatButton5"
        Me.Button_02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_02, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_02.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_02.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_02.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_02.Iconimage = Nothing
        Me.Button_02.Iconimage_right = Nothing
        Me.Button_02.Iconimage_right_Selected = Nothing
        Me.Button_02.Iconimage_Selected = Nothing
        Me.Button_02.IconMarginLeft = 0
        Me.Button_02.IconMarginRight = 0
        Me.Button_02.IconRightVisible = False
        Me.Button_02.IconRightZoom = 0R
        Me.Button_02.IconVisible = False
        Me.Button_02.IconZoom = 0.0R
        Me.Button_02.IsTab = False
        Me.Button_02.Location = New System.Drawing.Point(0, 218)
        Me.Button_02.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_02.Name = "Button_02"
        Me.Button_02.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_02.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_02.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_02.selected = False
        Me.Button_02.Size = New System.Drawing.Size(268, 28)
        Me.Button_02.TabIndex = 76
        Me.Button_02.Text = "BunifuFlatButton5"
        Me.Button_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_02.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_02.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_02.Visible = False
        '
        'Button_01
        '
        Me.Button_01.Active = False
        Me.Button_01.Activecolor = System.Drawing.Color.Transparent
        Me.Button_01.BackColor = System.Drawing.Color.Transparent
        Me.Button_01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_01.BorderRadius = 0
        Me.Button_01.ButtonText = "BunifuFlatButton7"
        Me.Button_01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_01, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_01.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_01.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_01.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_01.Iconimage = Nothing
        Me.Button_01.Iconimage_right = Nothing
        Me.Button_01.Iconimage_right_Selected = Nothing
        Me.Button_01.Iconimage_Selected = Nothing
        Me.Button_01.IconMarginLeft = 0
        Me.Button_01.IconMarginRight = 0
        Me.Button_01.IconRightVisible = False
        Me.Button_01.IconRightZoom = 0R
        Me.Button_01.IconVisible = False
        Me.Button_01.IconZoom = 0.0R
        Me.Button_01.IsTab = False
        Me.Button_01.Location = New System.Drawing.Point(0, 180)
        Me.Button_01.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button_01.Name = "Button_01"
        Me.Button_01.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_01.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_01.OnHoverTextColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_01.selected = False
        Me.Button_01.Size = New System.Drawing.Size(268, 28)
        Me.Button_01.TabIndex = 78
        Me.Button_01.Text = "BunifuFlatButton7"
        Me.Button_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_01.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_01.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_01.Visible = False
        '
        'Button_head
        '
        Me.Button_head.Active = False
        Me.Button_head.Activecolor = System.Drawing.Color.Transparent
        Me.Button_head.BackColor = System.Drawing.Color.Transparent
        Me.Button_head.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button_head.BorderRadius = 0
        Me.Button_head.ButtonText = "V"
        Me.Button_head.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BunifuTransition1.SetDecoration(Me.Button_head, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.Button_head.DisabledColor = System.Drawing.Color.Transparent
        Me.Button_head.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button_head.Iconcolor = System.Drawing.Color.Transparent
        Me.Button_head.Iconimage = Nothing
        Me.Button_head.Iconimage_right = Nothing
        Me.Button_head.Iconimage_right_Selected = Nothing
        Me.Button_head.Iconimage_Selected = Nothing
        Me.Button_head.IconMarginLeft = 0
        Me.Button_head.IconMarginRight = 0
        Me.Button_head.IconRightVisible = False
        Me.Button_head.IconRightZoom = 0R
        Me.Button_head.IconVisible = False
        Me.Button_head.IconZoom = 0.0R
        Me.Button_head.IsTab = False
        Me.Button_head.Location = New System.Drawing.Point(0, 154)
        Me.Button_head.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Button_head.Name = "Button_head"
        Me.Button_head.Normalcolor = System.Drawing.Color.Transparent
        Me.Button_head.OnHovercolor = System.Drawing.Color.Transparent
        Me.Button_head.OnHoverTextColor = System.Drawing.Color.Lime
        Me.Button_head.selected = False
        Me.Button_head.Size = New System.Drawing.Size(268, 32)
        Me.Button_head.TabIndex = 77
        Me.Button_head.Text = "V"
        Me.Button_head.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button_head.Textcolor = System.Drawing.Color.Gainsboro
        Me.Button_head.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Me
        Me.BunifuDragControl1.Vertical = True
        '
        'BunifuDragControl2
        '
        Me.BunifuDragControl2.Fixed = True
        Me.BunifuDragControl2.Horizontal = True
        Me.BunifuDragControl2.TargetControl = Me.Panel1
        Me.BunifuDragControl2.Vertical = True
        '
        'BackgroundWorker1
        '
        '
        'CTUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(268, 566)
        Me.Controls.Add(Me.Button_10)
        Me.Controls.Add(Me.Button_09)
        Me.Controls.Add(Me.Button_08)
        Me.Controls.Add(Me.Button_07)
        Me.Controls.Add(Me.Button_06)
        Me.Controls.Add(Me.Button_05)
        Me.Controls.Add(Me.Button_04)
        Me.Controls.Add(Me.Button_03)
        Me.Controls.Add(Me.Button_02)
        Me.Controls.Add(Me.Button_01)
        Me.Controls.Add(Me.Button_head)
        Me.Controls.Add(Me.Panel1)
        Me.BunifuTransition1.SetDecoration(Me, Bunifu.UI.WinForms.BunifuTransition.DecorationType.None)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CTUpdate"
        Me.Opacity = 0.98R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "iStrategyUpdate"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BunifuElipse1 As Bunifu.Framework.UI.BunifuElipse
    Friend WithEvents CircleProgressbar1 As Bunifu.Framework.UI.BunifuCircleProgressbar
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label1 As Label
    Friend WithEvents BunifuTransition1 As Bunifu.UI.WinForms.BunifuTransition
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents Panel1 As Panel
    Friend WithEvents BunifuDragControl2 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents Button_10 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_09 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_08 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_07 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_06 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_05 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_04 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_03 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_02 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_01 As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents Button_head As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BunifuImageButton_Logo As Bunifu.UI.WinForms.BunifuImageButton
End Class
