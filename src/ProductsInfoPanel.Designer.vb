<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductsInfoPanel
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogInformationPanel

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ClearImage()
            If components IsNot Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.lblNameCaption = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblSkuCaption = New System.Windows.Forms.Label
        Me.lblSku = New System.Windows.Forms.Label
        Me.lblPriceCaption = New System.Windows.Forms.Label
        Me.lblPrice = New System.Windows.Forms.Label
        Me.lblActiveCaption = New System.Windows.Forms.Label
        Me.lblActive = New System.Windows.Forms.Label
        Me.lblDescCaption = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picImage
        '
        Me.picImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImage.BackColor = System.Drawing.SystemColors.Window
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(3, 3)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(209, 140)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'lblNameCaption
        '
        Me.lblNameCaption.Location = New System.Drawing.Point(3, 150)
        Me.lblNameCaption.Name = "lblNameCaption"
        Me.lblNameCaption.Size = New System.Drawing.Size(60, 15)
        Me.lblNameCaption.TabIndex = 1
        Me.lblNameCaption.Text = "Name:"
        Me.lblNameCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName
        '
        Me.lblName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName.AutoEllipsis = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblName.Location = New System.Drawing.Point(66, 150)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(146, 15)
        Me.lblName.TabIndex = 2
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkuCaption
        '
        Me.lblSkuCaption.Location = New System.Drawing.Point(3, 170)
        Me.lblSkuCaption.Name = "lblSkuCaption"
        Me.lblSkuCaption.Size = New System.Drawing.Size(60, 15)
        Me.lblSkuCaption.TabIndex = 3
        Me.lblSkuCaption.Text = "SKU:"
        Me.lblSkuCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSku
        '
        Me.lblSku.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSku.AutoEllipsis = True
        Me.lblSku.Location = New System.Drawing.Point(66, 170)
        Me.lblSku.Name = "lblSku"
        Me.lblSku.Size = New System.Drawing.Size(146, 15)
        Me.lblSku.TabIndex = 4
        Me.lblSku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPriceCaption
        '
        Me.lblPriceCaption.Location = New System.Drawing.Point(3, 190)
        Me.lblPriceCaption.Name = "lblPriceCaption"
        Me.lblPriceCaption.Size = New System.Drawing.Size(60, 15)
        Me.lblPriceCaption.TabIndex = 5
        Me.lblPriceCaption.Text = "Price:"
        Me.lblPriceCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrice
        '
        Me.lblPrice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrice.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblPrice.Location = New System.Drawing.Point(66, 190)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(146, 15)
        Me.lblPrice.TabIndex = 6
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblActiveCaption
        '
        Me.lblActiveCaption.Location = New System.Drawing.Point(3, 210)
        Me.lblActiveCaption.Name = "lblActiveCaption"
        Me.lblActiveCaption.Size = New System.Drawing.Size(60, 15)
        Me.lblActiveCaption.TabIndex = 7
        Me.lblActiveCaption.Text = "Active:"
        Me.lblActiveCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActive.Location = New System.Drawing.Point(66, 210)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(146, 15)
        Me.lblActive.TabIndex = 8
        Me.lblActive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescCaption
        '
        Me.lblDescCaption.Location = New System.Drawing.Point(3, 232)
        Me.lblDescCaption.Name = "lblDescCaption"
        Me.lblDescCaption.Size = New System.Drawing.Size(100, 15)
        Me.lblDescCaption.TabIndex = 9
        Me.lblDescCaption.Text = "Description:"
        Me.lblDescCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDesc
        '
        Me.txtDesc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc.Location = New System.Drawing.Point(3, 250)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDesc.Size = New System.Drawing.Size(209, 195)
        Me.txtDesc.TabIndex = 10
        '
        'ProductsInfoPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.lblNameCaption)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblSkuCaption)
        Me.Controls.Add(Me.lblSku)
        Me.Controls.Add(Me.lblPriceCaption)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.lblActiveCaption)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.lblDescCaption)
        Me.Controls.Add(Me.txtDesc)
        Me.Name = "ProductsInfoPanel"
        Me.Size = New System.Drawing.Size(215, 448)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblNameCaption As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblSkuCaption As System.Windows.Forms.Label
    Friend WithEvents lblSku As System.Windows.Forms.Label
    Friend WithEvents lblPriceCaption As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents lblActiveCaption As System.Windows.Forms.Label
    Friend WithEvents lblActive As System.Windows.Forms.Label
    Friend WithEvents lblDescCaption As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox

End Class
