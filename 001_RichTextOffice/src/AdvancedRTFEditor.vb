Imports System.Runtime.InteropServices
Imports GARTALIN.Windows.Forms.Controls
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.ComponentModel.LicenseProvider(GetType(Global.Licensing.EditorLicenseProvider))>
Partial Public Class AdvancedRTFEditor
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field stays Nothing until InitializeComponent assigns it. Assigning a
    ''' WithEvents field makes Visual Basic detach any Handles-clause handlers from the previous
    ''' object and attach them to the new one, so swapping an item at run time keeps its handlers
    ''' wired. Friend access lets any code in the same assembly reach these items directly.
    ''' </summary>
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Go by the declared type, not the name, to tell what each field is. This one and several
    ''' other ToolStripMenuItem-numbered fields are ToolStripSeparator lines that only divide a
    ''' menu, while ToolStripMenuItem18 through ToolStripMenuItem21 are real menu items.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SuperscriptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubscriptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsertImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImagePropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewRTFCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declaration order here sets neither menu order nor nesting. InitializeComponent decides
    ''' which items go into which DropDownItems collection and in what sequence, so moving a field
    ''' declaration changes nothing on screen.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlignLeftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignCenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignRightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JustifyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A trailing 1 only keeps the field name unique, as in FontToolStripMenuItem1,
    ''' TableToolStripMenuItem1, FormatToolStripMenuItem1, InsertToolStripMenuItem1 and
    ''' JustifyToolStripMenuItem1. Each is a separate object from its unsuffixed namesake, so a
    ''' change made to one item does not reach the other.
    ''' </summary>
    Friend WithEvents FontToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutdentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BulletListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumberListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' PrintDocument1 raises BeginPrint, PrintPage and EndPrint while a job runs, and PrintPage
    ''' fires again only while a handler keeps setting HasMorePages to True. PrintDialog1,
    ''' PageSetupDialog1 and PrintPreviewDialog1 are separate components, and each works on a
    ''' document only through its own Document property.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LongDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripContainer1 hosts tool strips in its top, bottom, left and right panels around a
    ''' central ContentPanel. A strip placed in one of those panels can be dragged by the user to
    ''' another panel at run time.
    ''' </summary>
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtFind As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindReplaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UppercaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LowercaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents July162015ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WednesdayJuly162015ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HmsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HHMMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HHMMSSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ProgressBar1 throws ArgumentOutOfRangeException if Value is set below Minimum or above
    ''' Maximum. With the defaults of 0 and 100, setting 101 fails, so a value derived from a count
    ''' has to be clamped or scaled into that range before it is assigned.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TextAlignmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents JustifyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultFontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Being a single field, one ColorDialog instance serves every use, so its Color property keeps
    ''' the last colour confirmed. ShowDialog returns DialogResult.OK only when the user confirms;
    ''' on Cancel the Color property is left as it was.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    ''' <summary>
    ''' Typed as ExtendedRichTextBox rather than the framework RichTextBox, so members called on
    ''' rtbText resolve against that class.
    ''' </summary>
    Friend WithEvents rtbText As ExtendedRichTextBox

    ''' <summary>
    ''' Field initializers run before the constructor body, and so before InitializeComponent. This
    ''' captures the font the control reports at construction time, not one set later by the
    ''' designer or inherited from a parent.
    ''' </summary>
    Private _defaultFont As System.Drawing.Font = Me.Font

    ''' <summary>
    ''' Private Const values are substituted at compile time into each use within this class, and
    ''' nothing outside the class can read them.
    ''' </summary>
    Private Const ScrollLineHeight As Integer = 32
    Private Const TabStopUnits As Integer = 4
    ''' <summary>
    ''' The declarations give these integers no unit or meaning beyond their names, and a name may
    ''' not match how its value is used. Check every use before changing a value, since nothing here
    ''' ties any of them to a range.
    ''' </summary>
    Private Const EditorMessageFlags As Integer = 188
    Private Const IndentStep As Integer = 8
    Private Const ParagraphFlag As Integer = 1024
    Private Const FormatRangeFlag As Integer = 1075
    Private Const SelectionFlag As Integer = 1081
    Private Const LanguageOptionFlag As Integer = 1095
    Private Const ParagraphFormatFlag As Integer = 1096

    ''' <summary>
    ''' Declared as Integer rather than Boolean, so it can hold a count of nested requests instead
    ''' of only on or off. It starts at 0, and each editor instance has its own counter.
    ''' </summary>
    Private _suppressSelectionEvents As Integer
    ''' <summary>
    ''' Each of these four flags belongs to one instance and starts False, the same value Visual
    ''' Basic would give without the initializer. Two editors on one form never see each other's
    ''' flags.
    ''' </summary>
    Private _isBoldUpdating As Boolean = False
    Private _isItalicUpdating As Boolean = False
    Private _isUnderlineUpdating As Boolean = False
    Private _isFontUpdating As Boolean = False
    ''' <summary>
    ''' Together these two fields hold a selection as a start index and a length. Starting at 0 and
    ''' 0 describes a caret at the very beginning of the text with nothing selected.
    ''' </summary>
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
