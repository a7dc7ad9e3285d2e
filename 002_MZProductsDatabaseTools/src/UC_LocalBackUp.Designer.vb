<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_LocalBackUp
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DesignerRectTracker1 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim cBlendItems1 As GARTALIN.Windows.Forms.cBlendItems = New GARTALIN.Windows.Forms.cBlendItems()
        Dim DesignerRectTracker2 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_LocalBackUp))
        Me.GroupBoxControl1 = New GARTALIN.Windows.Forms.GroupBoxControl()
        Me.txtProduct = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxControl1 = New GARTALIN.Windows.Forms.Controls.TextBoxControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxControl2 = New GARTALIN.Windows.Forms.Controls.TextBoxControl()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnCloseMe = New GARTALIN.Windows.Forms.CButton()
        Me.GroupBoxControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxControl1
        '
        Me.GroupBoxControl1.BorderColor = System.Drawing.Color.Black
        Me.GroupBoxControl1.CheckStyle = GARTALIN.Windows.Forms.GroupBoxControl.CheckMode.None
        Me.GroupBoxControl1.Controls.Add(Me.btnCloseMe)
        Me.GroupBoxControl1.Controls.Add(Me.ProgressBar1)
        Me.GroupBoxControl1.Controls.Add(Me.TextBoxControl2)
        Me.GroupBoxControl1.Controls.Add(Me.Label3)
        Me.GroupBoxControl1.Controls.Add(Me.TextBoxControl1)
        Me.GroupBoxControl1.Controls.Add(Me.Label2)
        Me.GroupBoxControl1.Controls.Add(Me.Label1)
        Me.GroupBoxControl1.Controls.Add(Me.txtProduct)
        Me.GroupBoxControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxControl1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.GroupBoxControl1.HeaderAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.GroupBoxControl1.HeaderFont = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxControl1.HeaderSpliterColor = System.Drawing.Color.Black
        Me.GroupBoxControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxControl1.Name = "GroupBoxControl1"
        Me.GroupBoxControl1.Padding = New System.Windows.Forms.Padding(2, 24, 2, 2)
        Me.GroupBoxControl1.ShowBorder = True
        Me.GroupBoxControl1.Size = New System.Drawing.Size(472, 175)
        Me.GroupBoxControl1.TabIndex = 0
        Me.GroupBoxControl1.Text = "Backup Local DataBase"
        Me.GroupBoxControl1.TextRenderMode = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Me.GroupBoxControl1.TitleBackColor = System.Drawing.Color.LightSteelBlue
        '
        'txtProduct
        '
        Me.txtProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProduct.Location = New System.Drawing.Point(93, 27)
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Size = New System.Drawing.Size(374, 23)
        Me.txtProduct.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Product:"
        '
        'TextBoxControl1
        '
        Me.TextBoxControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxControl1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxControl1.CheckLengthLimit = 0
        Me.TextBoxControl1.Hint = ""
        Me.TextBoxControl1.HintColor = System.Drawing.Color.Gray
        Me.TextBoxControl1.HintFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBoxControl1.HintLocation = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBoxControl1.Location = New System.Drawing.Point(93, 56)
        Me.TextBoxControl1.Name = "TextBoxControl1"
        Me.TextBoxControl1.ShowButton = True
        Me.TextBoxControl1.Size = New System.Drawing.Size(374, 23)
        Me.TextBoxControl1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Product Path:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Backup To:"
        '
        'TextBoxControl2
        '
        Me.TextBoxControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxControl2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxControl2.CheckLengthLimit = 0
        Me.TextBoxControl2.Hint = ""
        Me.TextBoxControl2.HintColor = System.Drawing.Color.Gray
        Me.TextBoxControl2.HintFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBoxControl2.HintLocation = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBoxControl2.Location = New System.Drawing.Point(93, 85)
        Me.TextBoxControl2.Name = "TextBoxControl2"
        Me.TextBoxControl2.ShowButton = True
        Me.TextBoxControl2.Size = New System.Drawing.Size(374, 23)
        Me.TextBoxControl2.TabIndex = 3
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(93, 114)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(374, 23)
        Me.ProgressBar1.TabIndex = 4
        '
        'btnCloseMe
        '
        Me.btnCloseMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseMe.BorderColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnCloseMe.CenterPtTracker = DesignerRectTracker1
        cBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems1.iPoint = New Single() {0!, 0.5!, 1!}
        Me.btnCloseMe.ColorFillBlend = cBlendItems1
        Me.btnCloseMe.ColorFillSolid = System.Drawing.Color.LightGreen
        Me.btnCloseMe.Corners.All = CType(1S, Short)
        Me.btnCloseMe.Corners.LowerLeft = CType(1S, Short)
        Me.btnCloseMe.Corners.LowerRight = CType(1S, Short)
        Me.btnCloseMe.Corners.UpperLeft = CType(1S, Short)
        Me.btnCloseMe.Corners.UpperRight = CType(1S, Short)
        Me.btnCloseMe.FillType = GARTALIN.Windows.Forms.CButton.eFillType.Solid
        Me.btnCloseMe.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.btnCloseMe.FocalPoints.CenterPtX = CType(0.5!, Single)
        Me.btnCloseMe.FocalPoints.CenterPtY = CType(0.5!, Single)
        Me.btnCloseMe.FocalPoints.FocusPtX = CType(0!, Single)
        Me.btnCloseMe.FocalPoints.FocusPtY = CType(0!, Single)
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnCloseMe.FocusPtTracker = DesignerRectTracker2
        Me.btnCloseMe.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnCloseMe.ForeColor = System.Drawing.Color.Black
        Me.btnCloseMe.Image = Nothing
        Me.btnCloseMe.ImageIndex = 0
        Me.btnCloseMe.ImageSize = New System.Drawing.Size(16, 16)
        Me.btnCloseMe.Location = New System.Drawing.Point(377, 143)
        Me.btnCloseMe.Name = "btnCloseMe"
        Me.btnCloseMe.Shape = GARTALIN.Windows.Forms.CButton.eShape.Rectangle
        Me.btnCloseMe.SideImage = Nothing
        Me.btnCloseMe.SideImageSize = New System.Drawing.Size(48, 48)
        Me.btnCloseMe.Size = New System.Drawing.Size(90, 25)
        Me.btnCloseMe.TabIndex = 5
        Me.btnCloseMe.Text = "Backup"
        Me.btnCloseMe.TextMargin = New System.Windows.Forms.Padding(2)
        Me.btnCloseMe.TextShadowShow = False
        Me.btnCloseMe.UseMnemonic = True
        '
        'UC_LocalBackUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxControl1)
        Me.Name = "UC_LocalBackUp"
        Me.Size = New System.Drawing.Size(472, 175)
        Me.GroupBoxControl1.ResumeLayout(False)
        Me.GroupBoxControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxControl1 As GARTALIN.Windows.Forms.GroupBoxControl
    Friend WithEvents txtProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxControl1 As GARTALIN.Windows.Forms.Controls.TextBoxControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxControl2 As GARTALIN.Windows.Forms.Controls.TextBoxControl
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnCloseMe As GARTALIN.Windows.Forms.CButton

End Class
