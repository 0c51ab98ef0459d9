' Stand-in for the handheld's scanner library (Symbol.Barcode). It holds only the types and members
' that the program uses. The settings are kept and do nothing; while EnableScanner is True, each
' line read on standard input is one scan, raised as OnRead on the thread that turned it on.
Imports System.Threading

''' <summary>
''' Only SUCCESS exists here, so every OnRead in this stub reports success; the library's
''' Symbol.Results also holds failure codes.
''' </summary>
Public Enum Results
    SUCCESS
End Enum

Namespace Barcode

    Public Enum DisabledEnabled
        Disabled
        Enabled
        [Default]
    End Enum

    Public Enum AIM_MODE : [Default] = 255 : End Enum
    Public Enum AIM_TYPE : [Default] = 255 : End Enum
    Public Enum DPM_MODE : [Default] = 255 : End Enum
    Public Enum FOCUS_MODE : [Default] = 255 : End Enum
    Public Enum FOCUS_POSITION : [Default] = 255 : End Enum
    Public Enum ILLUMINATION_MODE : [Default] = 255 : End Enum
    Public Enum INVERSE1D_MODE : [Default] = 255 : End Enum
    Public Enum LINEAR_SECURITY_LEVEL : [Default] = 255 : End Enum
    Public Enum PICKLIST_MODE : [Default] = 255 : End Enum
    Public Enum VIEWFINDER_FEEDBACK : [Default] = 255 : End Enum
    Public Enum VIEWFINDER_MODE : [Default] = 255 : End Enum
    Public Enum DBP_MODE : [Default] = 255 : End Enum
    Public Enum RASTER_MODE : [Default] = 255 : End Enum
    Public Enum CodeIdTypes : None : End Enum
    Public Enum ScanTypes : Foreground : End Enum

    Public Class I2OF5
        Public Enum CheckDigitSchemes : NoCheckDigit : End Enum
    End Class

    Public Class MSI
        Public Enum CheckDigitCounts : One : End Enum
        Public Enum CheckDigitSchemes : MOD_11_10 : End Enum
    End Class

    Public Class UPC
        Public Enum Preambles : None : SystemCharacter : End Enum
    End Class

    Public Class CODABARParams
        Public ClsiEditing, NotisEditing, Redundancy As Boolean
    End Class

    Public Class CODE128Params
        Public EAN128, ISBT128, Other128, Redundancy As Boolean
    End Class

    Public Class CODE39Params
        Public Code32Prefix, Concatenation, ConvertToCode32, FullAscii, Redundancy, ReportCheckDigit, VerifyCheckDigit As Boolean
    End Class

    Public Class RedundancyParams
        Public Redundancy As Boolean
    End Class

    Public Class EAN8Params
        Public ConvertToEAN13 As Boolean
    End Class

    Public Class I2OF5Params
        Public CheckDigitScheme As I2OF5.CheckDigitSchemes
        Public ConvertToEAN13, Redundancy, ReportCheckDigit As Boolean
    End Class

    Public Class MSIParams
        Public CheckDigitCount As MSI.CheckDigitCounts
        Public CheckDigitScheme As MSI.CheckDigitSchemes
        Public Redundancy, ReportCheckDigit As Boolean
    End Class

    Public Class UPCParams
        Public Preamble As UPC.Preambles
        Public ConvertToUPCA, ReportCheckDigit As Boolean
    End Class

    Public Class DecoderParameters
        Public CODABAR, CODE128, CODE39, CODE93, D2OF5, EAN13, EAN8, I2OF5, KOREAN_3OF5, MSI, UPCA, UPCE0 As DisabledEnabled
        Public CODABARParams As New CODABARParams
        Public CODE128Params As New CODE128Params
        Public CODE39Params As New CODE39Params
        Public CODE93Params, D2OF5Params As New RedundancyParams
        Public EAN8Params As New EAN8Params
        Public I2OF5Params As New I2OF5Params
        Public MSIParams As New MSIParams
        Public UPCAParams, UPCE0Params As New UPCParams
    End Class

    Public Class ContactSpecific
        Public InitialScanTime, PulseDelay, QuietZoneRatio As Integer
    End Class

    Public Class Position
        Public Bottom, Left, Right, Top As Integer
    End Class

    Public Class ImagerSpecific
        Public AimDuration, BeamTimer, ImageCaptureTimeout, ImageCompressionTimeout, PointerTimer, VFFeedbackTime As Integer
        Public AimMode As AIM_MODE
        Public AimType As AIM_TYPE
        Public DPMMode As DPM_MODE
        Public FocusMode As FOCUS_MODE
        Public FocusPosition As FOCUS_POSITION
        Public IlluminationMode As ILLUMINATION_MODE
        Public Inverse1DMode As INVERSE1D_MODE
        Public LinearSecurityLevel As LINEAR_SECURITY_LEVEL
        Public PicklistMode, PoorQuality1DMode As DisabledEnabled
        Public PicklistModeEx As PICKLIST_MODE
        Public VFFeedback As VIEWFINDER_FEEDBACK
        Public VFMode As VIEWFINDER_MODE
        Public VFPosition As New Position
    End Class

    Public Class LaserSpecific
        Public AimDuration, BeamTimer, PointerTimer, RasterHeight As Integer
        Public AimMode As AIM_MODE
        Public AimType As AIM_TYPE
        Public BidirRedundancy, ControlScanLed, KlasseEinsEnable, NarrowBeam, ScanLedLogicLevel As DisabledEnabled
        Public DBPMode As DBP_MODE
        Public LinearSecurityLevel As LINEAR_SECURITY_LEVEL
        Public RasterMode As RASTER_MODE
    End Class

    Public Class ReaderSpecific
        Public ContactSpecific As New ContactSpecific
        Public ImagerSpecific As New ImagerSpecific
        Public LaserSpecific As New LaserSpecific
    End Class

    Public Class ReaderParameters
        Public ReaderSpecific As New ReaderSpecific
    End Class

    Public Class ScanParameters
        Public BeepFrequency, BeepTime, LedTime As Integer
        Public CodeIdType As CodeIdTypes
        Public ScanType As ScanTypes
        Public WaveFile As String
    End Class

    Public Class ReaderData
        Public Result As Results
        Public Text As String
    End Class

    Public Class Barcode
        Inherits System.ComponentModel.Component

        Public Event OnRead(ByVal sender As Object, ByVal readerData As ReaderData)

        Public BufferSize As Integer
        Public DeviceName As String
        Public DecoderParameters As New DecoderParameters
        Public ReaderParameters As New ReaderParameters
        Public ScanParameters As New ScanParameters

        Private Enabled, Stopped As Boolean
        Private Context As SynchronizationContext
        Private Reader As Thread

        ''' <summary>
        ''' Setting True here only starts, the first time, one background thread reading standard
        ''' input, where the library's setter switches the scanner device; setting False here keeps
        ''' that thread reading and only makes Raise drop the lines.
        ''' </summary>
        Public Property EnableScanner() As Boolean
            Get
                Return Enabled
            End Get
            Set(ByVal value As Boolean)
                Enabled = value
                If value AndAlso Reader Is Nothing Then
                    Context = SynchronizationContext.Current
                    Reader = New Thread(AddressOf ReadLines)
                    Reader.IsBackground = True
                    Reader.Start(Console.In)
                End If
            End Set
        End Property

        Private Sub ReadLines(ByVal input As Object)
            Dim line As String = CType(input, IO.TextReader).ReadLine()
            While line IsNot Nothing AndAlso Not Stopped
                Context.Post(AddressOf Raise, line)
                line = CType(input, IO.TextReader).ReadLine()
            End While
        End Sub

        Private Sub Raise(ByVal line As Object)
            If Enabled And Not Stopped Then
                RaiseEvent OnRead(Me, New ReaderData With {.Result = Results.SUCCESS, .Text = CStr(line)})
            End If
        End Sub

        ''' <summary>
        ''' No device is released here, unlike the library's Barcode, whose Dispose frees the
        ''' scanner; this only stops further lines, and a ReadLine already waiting ends when its
        ''' next line arrives.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Stopped = True
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
