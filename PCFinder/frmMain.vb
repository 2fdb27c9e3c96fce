' Declares the main window's menu items, context menu, timers, checkboxes and buttons as
' WithEvents fields, so any method in the class with a matching Handles clause receives their
' events. It also keeps public version and update state, a parsed update document, the result
' items as both an array and a generic list, and Sort and Find objects. The constructor must run
' InitializeComponent before any control is used. Dispose releases the designer's component
' container and then hands off to the base Form.
Imports System.Threading
Imports System.Xml
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' WithEvents fields stay Nothing until assigned, and a Handles clause rebinds automatically
	''' whenever a new control is assigned to the field.
	''' </summary>
	Friend WithEvents mnuMainE As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainEO As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResults As System.Windows.Forms.ContextMenuStrip
	''' <summary>
	''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch controls
	''' without Invoke, but a long Tick handler blocks the window.
	''' </summary>
	Friend WithEvents tmrScanStatus As System.Windows.Forms.Timer
	Friend WithEvents chkWANScan As System.Windows.Forms.CheckBox
	Friend WithEvents chkFastMAC As System.Windows.Forms.CheckBox
	Friend WithEvents mnuMainEF As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents btnFilter As System.Windows.Forms.Button
	Friend WithEvents btnFind As System.Windows.Forms.Button
	Friend WithEvents chkHostDNS As System.Windows.Forms.CheckBox
	Friend WithEvents mnuMainET As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsS As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsSA As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsSI As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsSD As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents DeletionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsDS As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsDN As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsDA As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsC As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCC As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ctxResultsCI As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCM As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCN As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainED As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainEDA As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainEDS As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainEDN As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainES As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainESA As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainESI As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainESD As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainEC As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainESep1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuMainECC As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuMainECI As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainECM As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainECN As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainECS As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainECST As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainECSC As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainECSA As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCS As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCST As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCSC As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCSA As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainECSS As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCSS As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainECH As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxResultsCH As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainH As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainHU As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuMainHA As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents tmrUpdate As System.Windows.Forms.Timer
	Friend WithEvents chkUpdates As System.Windows.Forms.CheckBox
	Friend WithEvents tmrUpdated As System.Windows.Forms.Timer

	''' <summary>
	''' Each name on these shared Public lines takes its own initializer, and all of them can be
	''' changed by any code holding the form.
	''' </summary>
	Public VersionNumber As String = "4.0", VersionDetail As String = "Update", RevisionNumber As String = "2"
	Public ShowDetail As Boolean = False, ShowRevision As Boolean = False, UpdateShowRevision As Boolean = False
	Public Seperator1 As String = " - ", Seperator2 As String = " "
	Public IgnoredUpdate As String
	''' <summary>
	''' The XmlDocument exists but is empty from construction onward, whereas AppNode starts as
	''' Nothing, so any code reading AppNode before it is assigned must check for Nothing first.
	''' </summary>
	Public UpdateXML As New XmlDocument
	Public AppNode As XmlNode
	''' <summary>
	''' ResultsArray is Nothing until assigned, while ResultsList exists from construction with
	''' Count 0, so an empty result set looks different in each.
	''' </summary>
	Private ResultsArray() As ListViewItem
	Private ResultsList As New Generic.List(Of ListViewItem)
	''' <summary>
	''' Sort and Find start as Nothing and must be created before any member is called on them.
	''' </summary>
	Private Sort As Sorting
	Public Find As Finding, PrevFind As Finding.FindOptions

	''' <summary>
	''' InitializeComponent must run first, because any setup placed before it would find the
	''' control fields still Nothing.
	''' </summary>
	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' disposing is True only on an explicit Dispose call; components is Nothing when the
		' designer created no container, hence the check.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		' The base call runs whether or not disposing is True, so the Form still releases its own
		' handle and controls.
		MyBase.Dispose(disposing)
	End Sub
End Class
