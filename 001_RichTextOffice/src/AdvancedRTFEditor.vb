Imports System.Runtime.InteropServices
Imports GARTALIN.Windows.Forms.Controls
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.ComponentModel.LicenseProvider(GetType(Global.Licensing.EditorLicenseProvider))>
Partial Public Class AdvancedRTFEditor
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents DirectionSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FontMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SuperscriptMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubscriptMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsertImageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertTableMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertColumnMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertRowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddColumnMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddRowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImagePropertiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewRtfCodeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBar As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlignLeftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignCenterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignRightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JustifyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FontMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoTextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndentMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutdentMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BulletListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumberListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuBarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LongDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents FindToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents FindLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FindTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FindButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandardMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindReplaceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StyleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindNextButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CaseSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UppercaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LowercaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UndoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem17Separator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JulyDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeekdayDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HmsTimeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HmTimeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HhmmTimeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HhmmssTimeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents TextAlignmentMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CenterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignmentSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents JustifyMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultFontMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents TextEditor As ExtendedRichTextBox

    ''' <summary>
    ''' Field initializers run before the constructor body, and so before InitializeComponent. This
    ''' captures the font the control reports at construction time, not one set later by the
    ''' designer or inherited from a parent.
    ''' </summary>
    Private _defaultFont As System.Drawing.Font = Me.Font

    Private Const ScrollLineHeight As Integer = 32
    Private Const TabStopUnits As Integer = 4
    Private Const EditorMessageFlags As Integer = 188
    Private Const IndentStep As Integer = 8
    Private Const ParagraphFlag As Integer = 1024
    Private Const FormatRangeFlag As Integer = 1075
    Private Const SelectionFlag As Integer = 1081
    Private Const LanguageOptionFlag As Integer = 1095
    Private Const ParagraphFormatFlag As Integer = 1096

    Private _suppressSelectionEvents As Integer
    Private _isBoldUpdating As Boolean = False
    Private _isItalicUpdating As Boolean = False
    Private _isUnderlineUpdating As Boolean = False
    Private _isFontUpdating As Boolean = False
    Private _lastSelectionStart As Integer = 0
    Private _lastSelectionLength As Integer = 0

    ''' <summary>
    ''' SendMessage is synchronous: it returns only after the target window has processed the
    ''' message. The wParam is passed as a 32-bit Integer and the result is read back as Integer.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' With Just My Code enabled, the debugger steps over this initializer. A licence failure
    ''' therefore surfaces at the line that first touches the type, not inside this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Shared Sub New()
        ' Runs once per AppDomain, before the first instance is created or any shared member is
        ' used. If LicenseManager.Validate throws, the CLR wraps the failure in a
        ' TypeInitializationException. The type then stays unusable, and every later use of
        ' AdvancedRTFEditor in that AppDomain throws again without retrying the check.
        System.ComponentModel.LicenseManager.Validate(GetType(AdvancedRTFEditor))
    End Sub

    ''' <summary>
    ''' By the time this runs, the shared constructor has already passed the licence check. The
    ''' designer-created fields are Nothing until InitializeComponent returns, so any code added
    ''' here that touches them must come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
