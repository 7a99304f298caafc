' Declares the main form's child controls, its per-instance state fields, and its shared
' constants: registry key paths, a settings version number, a sample cutting list, a color
' palette, form sizes and three stock bar length sets. The file has declarations only and no
' methods, so it imposes no order of calls. Its values take effect only through code that reads
' these fields.
Imports App.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These fields are WithEvents, so reassigning one detaches any Handles-clause methods from the
    ''' old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents ToolStrip As ToolStrip
    Friend WithEvents GridInput As DataGridView
    Friend WithEvents GridResult As DataGridView
    Friend WithEvents TxtDimension As TextBox
    Friend WithEvents TxtQuantity As TextBox
    Friend WithEvents TxtOrderNumber As TextBox
    Friend WithEvents TxtName As TextBox
    Friend WithEvents TxtColor As TextBox
    Friend WithEvents BtnAdd As Button
    Friend WithEvents BtnRemove As Button
    Friend WithEvents BtnUp As Button
    Friend WithEvents BtnDown As Button
    Friend WithEvents BtnOptimize As Button
    Friend WithEvents BtnCancelOptimization As Button
    Friend WithEvents ProgressBar As ProgressBar
    Friend WithEvents LblPercent As Label
    Friend WithEvents LblBarCount As Label
    Friend WithEvents LblWaste As Label
    Friend WithEvents LblWasteCount As Label

#Region "Konštanty a premenné"
    ''' <summary>
    ''' This holds the same string as LegacySettingsRegistryPath and SettingsRegistryRoot. Editing
    ''' only one of the three would make them name different registry keys.
    ''' </summary>
    Private Const SettingsRegistryPath As String = "Software\DRARILIX\pipe-tunes\nastavenia"
    Private Const SettingsVersion As Integer = 7
    Private _overlay As DimmingOverlay
    Private _balloon As ConfirmDialog
    Private _tourStep As Integer
    Private _isSampleTour As Boolean
    Private _autoShowAttempts As Integer
    Private m_sourceTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' The three integers are kept together in one immutable Tuple, so changing any one of them
    ''' means replacing the whole tuple.
    ''' </summary>
    Private _savedSettings As Tuple(Of Integer, Integer, Integer)
    Private _optimisationPending As Boolean
    Private _statusLabel As ToolStripLabel
    Private _statusTimer As System.Windows.Forms.Timer
    Private _isLoading As Boolean
    ''' <summary>
    ''' As a Friend Const, the width is fixed at compile time and visible anywhere in the assembly,
    ''' while RowHeightBase below stays private.
    ''' </summary>
    Friend Const SectionBoxWidth As Single = 190.0F
    Private Const RowHeightBase As Single = 28.0F
    Private _printLayout As List(Of MenuEntry)
    Private _printLayoutPage As Integer
    Private _printLayoutLastPage As Integer
    Private _eventsHooked As Boolean
    Private _isAutoSizing As Boolean
    Private _autoSizeQueued As Boolean
    Private _activeItem As ToolStripItem
    Private _toolbarStyled As Boolean
    Private _isToolbarCompact As Boolean
    Private _toolbarFullWidth As Integer
    Private _isBusy As Boolean
    Private _cancelRequested As Boolean
    ''' <summary>
    ''' CancellationTokenSource implements IDisposable, so whichever code replaces this field is
    ''' responsible for disposing the previous instance.
    ''' </summary>
    Private _cancellationSource As System.Threading.CancellationTokenSource
    Private _elapsedTimer As System.Windows.Forms.Timer
    Private _stopwatch As Stopwatch
    Private DeleteRowsButton As Button
    Private _printDocument As System.Drawing.Printing.PrintDocument
    Private _printRowIndex As Integer
    Private _pageNumber As Integer
    Private _footerDrawn As Boolean
    Private _groupCount As Integer
    Private _pieceTotals As List(Of KeyValuePair(Of Integer, Integer))
    Private _fileLabel As ToolStripLabel
    Private _saveToStockButton As ToolStripButton
    Private _chartButton As ToolStripButton
    Private _chartMenuItem As ToolStripMenuItem
    Private _saveToStockMenuItem As ToolStripMenuItem
    Private _keptResult As Node
    Private _keptKerf As Integer
    Private _keptBarLength As Integer
    Private _writtenRequests As List(Of Options)
    Private _resultKerf As Integer
    Private _resultBarLength As Integer
    Private _detailLines As List(Of String())
    Private _rawRowIndex As Integer
    Private _resultBars As List(Of Record)
    Private _resultIndex As Integer
    Private _diagramsStarted As Boolean
    Private _hasContent As Boolean
    Private _hasOptimisationResult As Boolean
    Private _hasResults As Boolean
    Private _getStatusText As Func(Of String)
    Private _helpToolTip As ToolTip
    Private _minimumBarToolTip As ToolTip
    Private _resultReservedLength As Integer
    Private _resultEndTrim As Integer
    Private _minimumBarCount As Integer
    Private _minimumBarCountLabel As Label
    Private _minimumBarCaptionLabel As Label
    Private _isDirty As Boolean
    Private _recentFilesMenuItem As ToolStripMenuItem
    Private _lastStatusMessage As String
    Private PasteButton As Button
    Private Const LegacySettingsRegistryPath As String = "Software\DRARILIX\pipe-tunes\nastavenia"
    Private _isLegacyMode As Boolean
    Private _checkAttempts As Integer
    Private Const SettingsRegistryRoot As String = "Software\DRARILIX\pipe-tunes\nastavenia"
    Private Const DefaultRowCapacity As Integer = 245
    Private _isFirstRun As Boolean
    ''' <summary>
    ''' The five named-tuple rows run from longest to shortest and add up to 40 pieces. Their total
    ''' length is 6×2160 + 4×2110 + 12×1490 + 14×850 + 4×620 = 53660. As with ReleaseNotes, ReadOnly
    ''' protects only the array reference.
    ''' </summary>
    Private Shared ReadOnly SampleCuttingList As (Length As Integer, Qty As Integer)() = {
        (2160, 6),
        (2110, 4),
        (1490, 12),
        (850, 14),
        (620, 4)
    }
    ''' <summary>
    ''' Color is an immutable structure, so unlike the shared arrays these values cannot change
    ''' after type initialization. The Friend colors can be read from the whole assembly.
    ''' </summary>
    Friend Shared ReadOnly ActiveBackColor As Color = Color.FromArgb(247, 249, 251)
    Friend Shared ReadOnly BorderColor As Color = Color.FromArgb(221, 227, 233)
    Friend Shared ReadOnly MutedTextColor As Color = Color.FromArgb(107, 119, 133)
    Friend Shared ReadOnly HeaderColor As Color = Color.FromArgb(59, 75, 92)
    Friend Shared ReadOnly AcceptColor As Color = Color.FromArgb(77, 124, 15)
    Friend Shared ReadOnly AcceptHoverColor As Color = Color.FromArgb(63, 98, 18)
    Private Shared ReadOnly AccentColor As Color = Color.FromArgb(0, 84, 166)
    Private Shared ReadOnly HighlightColor As Color = Color.FromArgb(226, 239, 252)
    ''' <summary>
    ''' The call runs once, when the class's shared fields are initialized, and every instance then
    ''' reuses the same string.
    ''' </summary>
    Private Shared ReadOnly ReleaseVersion As String = StringTable.GetCachedString4121()
    ''' <summary>
    ''' ReadOnly fixes only the array reference. Assigning an element changes the notes for every
    ''' MainForm instance. Order follows GetColumnHeader1 through GetColumnHeader7.
    ''' </summary>
    Private Shared ReadOnly ReleaseNotes() As String = {StringTable.GetColumnHeader1(), StringTable.GetColumnHeader2(), StringTable.GetColumnHeader3(), StringTable.GetColumnHeader4(), StringTable.GetColumnHeader5(), StringTable.GetColumnHeader6(), StringTable.GetColumnHeader7()}
    ''' <summary>
    ''' Size is a structure, so this ReadOnly field cannot be modified in place. The default is
    ''' larger than the minimum in both dimensions: 1320 against 1180 wide and 900 against 640 high.
    ''' </summary>
    Private Shared ReadOnly DefaultFormSize As New Size(1320, 900)
    Private Shared ReadOnly MinimumFormSize As New Size(1180, 640)
    ''' <summary>
    ''' Each set holds three lengths. Sets A and C are in ascending order, while set B has 330 as
    ''' both its first and last entry.
    ''' </summary>
    Private Shared ReadOnly StockBarLengthsA As Integer() = {350, 440, 478}
    Private Shared ReadOnly StockBarLengthsB As Integer() = {330, 440, 330}
    Private Shared ReadOnly StockBarLengthsC As Integer() = {440, 640, 760}
#End Region

End Class
