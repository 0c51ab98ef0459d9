<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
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
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnSave = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.LblCountFG = New System.Windows.Forms.Label
        Me.LblUserID = New System.Windows.Forms.Label
        Me.LblChecker = New System.Windows.Forms.Label
        Me.BtnSubmit = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.CboRound = New System.Windows.Forms.ComboBox
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Label3 = New System.Windows.Forms.Label
        Me.BtnDel = New System.Windows.Forms.Button
        Me.BtnClear = New System.Windows.Forms.Button
        Me.CboSTArea = New System.Windows.Forms.ComboBox
        Me.TbxScanData = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblCountMC = New System.Windows.Forms.Label
        Me.Barcode1 = New Barcode.Barcode
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.BtnSave.ForeColor = System.Drawing.Color.MediumBlue
        Me.BtnSave.Location = New System.Drawing.Point(220, 48)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(43, 17)
        Me.BtnSave.TabIndex = 19
        Me.BtnSave.Text = "Save"
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "ST Area"
        Me.DataGridTextBoxColumn4.MappingName = "ST_AREA"
        Me.DataGridTextBoxColumn4.Width = 60
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Wt"
        Me.DataGridTextBoxColumn3.MappingName = "WT"
        Me.DataGridTextBoxColumn3.Width = 35
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Qty"
        Me.DataGridTextBoxColumn2.MappingName = "QTY"
        Me.DataGridTextBoxColumn2.Width = 30
        '
        'LblCountFG
        '
        Me.LblCountFG.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LblCountFG.Location = New System.Drawing.Point(113, 49)
        Me.LblCountFG.Name = "LblCountFG"
        Me.LblCountFG.Size = New System.Drawing.Size(34, 12)
        Me.LblCountFG.Text = "0FG"
        Me.LblCountFG.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblUserID
        '
        Me.LblUserID.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LblUserID.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.LblUserID.Location = New System.Drawing.Point(54, 5)
        Me.LblUserID.Name = "LblUserID"
        Me.LblUserID.Size = New System.Drawing.Size(70, 15)
        '
        'LblChecker
        '
        Me.LblChecker.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LblChecker.Location = New System.Drawing.Point(5, 5)
        Me.LblChecker.Name = "LblChecker"
        Me.LblChecker.Size = New System.Drawing.Size(48, 15)
        Me.LblChecker.Text = "Checker"
        '
        'BtnSubmit
        '
        Me.BtnSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSubmit.Enabled = False
        Me.BtnSubmit.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.BtnSubmit.ForeColor = System.Drawing.Color.Green
        Me.BtnSubmit.Location = New System.Drawing.Point(266, 48)
        Me.BtnSubmit.Name = "BtnSubmit"
        Me.BtnSubmit.Size = New System.Drawing.Size(51, 17)
        Me.BtnSubmit.TabIndex = 20
        Me.BtnSubmit.Text = "Submit"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(132, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.Text = "Round"
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Scan Data"
        Me.DataGridTextBoxColumn1.MappingName = "SCAN_DATA"
        Me.DataGridTextBoxColumn1.Width = 130
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "TYPE"
        Me.DataGridTextBoxColumn5.MappingName = "TAG"
        Me.DataGridTextBoxColumn5.Width = 35
        '
        'CboRound
        '
        Me.CboRound.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.CboRound.Items.Add("1")
        Me.CboRound.Items.Add("2")
        Me.CboRound.Location = New System.Drawing.Point(168, 2)
        Me.CboRound.Name = "CboRound"
        Me.CboRound.Size = New System.Drawing.Size(32, 19)
        Me.CboRound.TabIndex = 14
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(5, 68)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.RowHeadersVisible = False
        Me.DataGrid1.Size = New System.Drawing.Size(312, 205)
        Me.DataGrid1.TabIndex = 23
        Me.DataGrid1.TableStyles.Add(Me.DataGridTableStyle1)
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn6)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn5)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn1)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn2)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn3)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn4)
        Me.DataGridTableStyle1.MappingName = "CS_CHECKSTOCK"
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "No."
        Me.DataGridTextBoxColumn6.MappingName = "ITEM"
        Me.DataGridTextBoxColumn6.Width = 25
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(2, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.Text = "Scan Count"
        '
        'BtnDel
        '
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.BtnDel.ForeColor = System.Drawing.Color.Maroon
        Me.BtnDel.Location = New System.Drawing.Point(193, 48)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(25, 17)
        Me.BtnDel.TabIndex = 18
        Me.BtnDel.Text = "Del"
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.BtnClear.ForeColor = System.Drawing.Color.DarkRed
        Me.BtnClear.Location = New System.Drawing.Point(152, 48)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(39, 17)
        Me.BtnClear.TabIndex = 17
        Me.BtnClear.Text = "Clear"
        '
        'CboSTArea
        '
        Me.CboSTArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboSTArea.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.CboSTArea.Items.Add("A01")
        Me.CboSTArea.Location = New System.Drawing.Point(252, 2)
        Me.CboSTArea.Name = "CboSTArea"
        Me.CboSTArea.Size = New System.Drawing.Size(65, 19)
        Me.CboSTArea.TabIndex = 15
        '
        'TbxScanData
        '
        Me.TbxScanData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbxScanData.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TbxScanData.Location = New System.Drawing.Point(53, 25)
        Me.TbxScanData.Name = "TbxScanData"
        Me.TbxScanData.Size = New System.Drawing.Size(264, 19)
        Me.TbxScanData.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(206, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.Text = "ST Area"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 15)
        Me.Label1.Text = "ScanData"
        '
        'LblCountMC
        '
        Me.LblCountMC.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LblCountMC.Location = New System.Drawing.Point(71, 49)
        Me.LblCountMC.Name = "LblCountMC"
        Me.LblCountMC.Size = New System.Drawing.Size(36, 12)
        Me.LblCountMC.Text = "0MC"
        Me.LblCountMC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Barcode1
        '
        Me.Barcode1.BufferSize = 7905
        Me.Barcode1.DecoderParameters.CODABAR = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.CODABARParams.ClsiEditing = False
        Me.Barcode1.DecoderParameters.CODABARParams.NotisEditing = False
        Me.Barcode1.DecoderParameters.CODABARParams.Redundancy = True
        Me.Barcode1.DecoderParameters.CODE128 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.CODE128Params.EAN128 = True
        Me.Barcode1.DecoderParameters.CODE128Params.ISBT128 = True
        Me.Barcode1.DecoderParameters.CODE128Params.Other128 = True
        Me.Barcode1.DecoderParameters.CODE128Params.Redundancy = False
        Me.Barcode1.DecoderParameters.CODE39 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.CODE39Params.Code32Prefix = False
        Me.Barcode1.DecoderParameters.CODE39Params.Concatenation = False
        Me.Barcode1.DecoderParameters.CODE39Params.ConvertToCode32 = False
        Me.Barcode1.DecoderParameters.CODE39Params.FullAscii = False
        Me.Barcode1.DecoderParameters.CODE39Params.Redundancy = False
        Me.Barcode1.DecoderParameters.CODE39Params.ReportCheckDigit = False
        Me.Barcode1.DecoderParameters.CODE39Params.VerifyCheckDigit = False
        Me.Barcode1.DecoderParameters.CODE93 = Barcode.DisabledEnabled.Default
        Me.Barcode1.DecoderParameters.CODE93Params.Redundancy = False
        Me.Barcode1.DecoderParameters.D2OF5 = Barcode.DisabledEnabled.Disabled
        Me.Barcode1.DecoderParameters.D2OF5Params.Redundancy = True
        Me.Barcode1.DecoderParameters.EAN13 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.EAN8 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.EAN8Params.ConvertToEAN13 = False
        Me.Barcode1.DecoderParameters.I2OF5 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.I2OF5Params.CheckDigitScheme = Symbol.Barcode.I2OF5.CheckDigitSchemes.NoCheckDigit
        Me.Barcode1.DecoderParameters.I2OF5Params.ConvertToEAN13 = False
        Me.Barcode1.DecoderParameters.I2OF5Params.Redundancy = True
        Me.Barcode1.DecoderParameters.I2OF5Params.ReportCheckDigit = False
        Me.Barcode1.DecoderParameters.KOREAN_3OF5 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.MSI = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.MSIParams.CheckDigitCount = Symbol.Barcode.MSI.CheckDigitCounts.One
        Me.Barcode1.DecoderParameters.MSIParams.CheckDigitScheme = Symbol.Barcode.MSI.CheckDigitSchemes.MOD_11_10
        Me.Barcode1.DecoderParameters.MSIParams.Redundancy = True
        Me.Barcode1.DecoderParameters.MSIParams.ReportCheckDigit = False
        Me.Barcode1.DecoderParameters.UPCA = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.UPCAParams.Preamble = Symbol.Barcode.UPC.Preambles.SystemCharacter
        Me.Barcode1.DecoderParameters.UPCAParams.ReportCheckDigit = True
        Me.Barcode1.DecoderParameters.UPCE0 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.UPCE0Params.ConvertToUPCA = False
        Me.Barcode1.DecoderParameters.UPCE0Params.Preamble = Symbol.Barcode.UPC.Preambles.None
        Me.Barcode1.DecoderParameters.UPCE0Params.ReportCheckDigit = False
        Me.Barcode1.DeviceName = Nothing
        Me.Barcode1.EnableScanner = False
        Me.Barcode1.ReaderParameters.ReaderSpecific.ContactSpecific.InitialScanTime = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ContactSpecific.PulseDelay = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ContactSpecific.QuietZoneRatio = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.AimDuration = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.AimMode = CType(255, Barcode.AIM_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.AimType = CType(255, Barcode.AIM_TYPE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.BeamTimer = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.DPMMode = CType(255, Barcode.DPM_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.FocusMode = CType(255, Barcode.FOCUS_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.FocusPosition = CType(255, Barcode.FOCUS_POSITION)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.IlluminationMode = CType(255, Barcode.ILLUMINATION_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.ImageCaptureTimeout = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.ImageCompressionTimeout = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.Inverse1DMode = CType(255, Barcode.INVERSE1D_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.LinearSecurityLevel = CType(255, Barcode.LINEAR_SECURITY_LEVEL)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.PicklistMode = Barcode.DisabledEnabled.Default
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.PicklistModeEx = CType(255, Barcode.PICKLIST_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.PointerTimer = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.PoorQuality1DMode = Barcode.DisabledEnabled.Default
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFFeedback = CType(255, Barcode.VIEWFINDER_FEEDBACK)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFFeedbackTime = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFMode = CType(255, Barcode.VIEWFINDER_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFPosition.Bottom = 0
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFPosition.Left = 0
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFPosition.Right = 0
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFPosition.Top = 0
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.AimDuration = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.AimMode = CType(255, Barcode.AIM_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.AimType = CType(255, Barcode.AIM_TYPE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.BeamTimer = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.BidirRedundancy = Barcode.DisabledEnabled.Default
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.ControlScanLed = Barcode.DisabledEnabled.Default
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.DBPMode = CType(255, Barcode.DBP_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.KlasseEinsEnable = Barcode.DisabledEnabled.Default
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.LinearSecurityLevel = CType(255, Barcode.LINEAR_SECURITY_LEVEL)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.NarrowBeam = Barcode.DisabledEnabled.Default
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.PointerTimer = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.RasterHeight = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.RasterMode = CType(255, Barcode.RASTER_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.ScanLedLogicLevel = Barcode.DisabledEnabled.Default
        Me.Barcode1.ScanParameters.BeepFrequency = 2670
        Me.Barcode1.ScanParameters.BeepTime = 200
        Me.Barcode1.ScanParameters.CodeIdType = Barcode.CodeIdTypes.None
        Me.Barcode1.ScanParameters.LedTime = 3000
        Me.Barcode1.ScanParameters.ScanType = Barcode.ScanTypes.Foreground
        Me.Barcode1.ScanParameters.WaveFile = ""
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(318, 275)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.LblCountFG)
        Me.Controls.Add(Me.LblUserID)
        Me.Controls.Add(Me.LblChecker)
        Me.Controls.Add(Me.BtnSubmit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CboRound)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.CboSTArea)
        Me.Controls.Add(Me.TbxScanData)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblCountMC)
        Me.Name = "Form1"
        Me.Text = "ZALVETIA CheckStock MC3100 WCF"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents LblCountFG As System.Windows.Forms.Label
    Friend WithEvents LblUserID As System.Windows.Forms.Label
    Friend WithEvents LblChecker As System.Windows.Forms.Label
    Friend WithEvents BtnSubmit As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents CboRound As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents CboSTArea As System.Windows.Forms.ComboBox
    Friend WithEvents TbxScanData As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblCountMC As System.Windows.Forms.Label
    Friend WithEvents Barcode1 As Barcode.Barcode

End Class
