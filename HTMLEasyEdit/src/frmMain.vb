' A Windows Forms window class declares its controls as WithEvents fields and keeps private fields
' for printing and saving. The constructor hands setup to InitializeComponent. Dispose releases
' the shared components container before the base form tears itself down. The Threading,
' WebRequestMethods and Printing imports let other parts of the class use those namespaces without
' qualifying names.
Imports System.Threading
Imports System.Net.WebRequestMethods
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Container for components that need disposing along with the form; Dispose releases it only
	''' when it is not Nothing.
	''' </summary>
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' WithEvents lets methods in the class attach with Handles clauses; assigning a new object to
	''' one of these fields moves those handlers onto the new object.
	''' </summary>
	Friend WithEvents ppdHTML As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents smiPrintPreview As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
	Friend WithEvents smiPageSetup As System.Windows.Forms.MenuItem
	Friend WithEvents cmsHTMLEdit As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents TagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents smiEasyToolbar As System.Windows.Forms.MenuItem
	Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents lblCheckForUpdates As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents smiUpdate As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiBold As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiFont As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiAnchor As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiH1 As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiH2 As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiH3 As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiH4 As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiH5 As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiH6 As System.Windows.Forms.MenuItem
	Friend WithEvents smiTag As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiPara As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiBQ As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiHead As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiHTML As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiTitle As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiBody As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiImage As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiComment As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiLineBreak As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiRed As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiGreen As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiBlue As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiBlack As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiWhite As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiCustomColor As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
	Friend WithEvents smiConvert As System.Windows.Forms.MenuItem
	Friend WithEvents ofdRTF As System.Windows.Forms.OpenFileDialog
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
	Friend WithEvents ssmiCustomTag As System.Windows.Forms.MenuItem
	Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents toolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents NewToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents OpenToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents SaveToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents PrintToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents toolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents CutToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents CopyToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents PasteToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents toolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents HelpToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents lblFileName1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents lblTime1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents lblLC1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents lblCheckForUpdates1 As System.Windows.Forms.ToolStripStatusLabel

	''' <summary>
	''' One PageSettings object per form, created when the form is constructed. VB runs field
	''' initializers before the constructor body, so it already exists before InitializeComponent is
	''' called.
	''' </summary>
	Private PrintPageSettings As New System.Drawing.Printing.PageSettings()
	Private StringToPrint As String
	''' <summary>
	''' The ! suffix makes 10.0 a Single, which matches the Font(String, Single) overload; with no
	''' unit given, the size is 10 points.
	''' </summary>
	Private PrintFont As New System.Drawing.Font("Arial", 10.0!)
	Private SaveName As String
	''' <summary>
	''' Declared As Object, so it can hold any value, including an array. Using its members needs a
	''' cast or late binding.
	''' </summary>
	Private arrTabStop As Object
	Private SavePath As String
	Private whereToSave As String
	Private BaseSTG As String

	''' <summary>
	''' Only calls InitializeComponent; any other construction work must come after it if it touches
	''' the designer-created controls.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' DebuggerNonUserCode makes the debugger step over this method rather than stop inside it.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Try/Finally makes sure the base form is disposed even if disposing the components
		' container throws.
		Try
			' disposing is False when the call comes from finalization, where other managed
			' objects must be left alone. AndAlso short-circuits, so components is never
			' dereferenced when it is Nothing.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' Called last so the form's own resources are released after its child components,
			' passing on the same disposing flag.
			MyBase.Dispose(disposing)
		End Try
	End Sub
End Class
