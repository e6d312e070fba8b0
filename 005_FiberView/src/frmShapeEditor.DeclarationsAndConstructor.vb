' Declares the shape editor form's shared state and builds the context menu for its canvas, and
' defines the serializable point record it works with. InitializeComponent runs before the menu is
' built and attached to picCanvas. Each menu item's Click is routed to a handler on this form, so
' a new entry needs both the item and its AddHandler. colDataPoints and colHistory are VB
' Collections, so their indexes start at 1.
Imports System.Math
Imports System.Drawing.Drawing2D


Partial Public Class frmShapeEditor
    Inherits System.Windows.Forms.Form

#Region "Private Structure"

    Private Enum GraphTypes As Integer
        FreeHand = 0
        Sine = 1
        Square = 2
        Saw = 3
    End Enum

    Private Enum InsertionObjects As Integer
        None = 0
        Point = 1
        Pulse = 2
        Ramp = 3
        Level = 4
    End Enum
    Private Enum LibraryShapeLoadStates As Integer
        InitialState = 0
        WaitState = 1
        LastState = 2
    End Enum

    Private Enum ParameterSetLoadStates As Integer
        InitialState = 0
        WaitState = 1
        LastState = 2
    End Enum

#End Region

#Region "Private Constants"
    Private cLeftMargin As Integer = 35
    Private cRightMargin As Integer = 23
    Private cBaseMargin As Integer = 28
    Private cTopMargin As Integer = 10

#End Region

#Region "Private Variables"

    ''' <summary>
    ''' -1 stands for no handle or point; a VB Collection's indexes start at 1, so -1 never matches
    ''' an item.
    ''' </summary>
    Private m_intDraggingHandle As Integer = -1
    Private m_intSelectedDataPoint As Integer = -1
    Private colDataPoints As New Collection
    Private colHistory As New Collection
    Private cMenu As New ContextMenu
    Private booDisplayRelative As Boolean = False
    Private bytRequiredRelativeParameterSet As Byte = 1

    Private sinAbsoluteDisplayPeakPower As Single = 0
    Private sinAbsoluteDisplayWidth As Single = 0
    Private sinAbsoluteDisplayFrequency As Single = 0
    ''' <summary>
    ''' Both axis spans start inside their limits: duration is 100 within 10 to 10000, and power
    ''' starts at its maximum of 100, with 10 as the floor.
    ''' </summary>
    Private sinXAxisDuration As Single = 100
    Private sinMaxXAxisDuration As Single = 10000
    Private sinMinXAxisDuration As Single = 10
    Private sinYAxisPower As Single = 100
    Private sinMaxYAxisPower As Single = 100
    Private sinMinYAxisPower As Single = 10
    Private eLibraryShapeLoadState As LibraryShapeLoadStates = LibraryShapeLoadStates.InitialState
    Private bytLibraryShapeRequiredForPreview As Byte = 0



#End Region


#Region "Initialization"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        menuItemInsertPoint = New MenuItem(My.Resources.FiberViewResource.rs_frmShapeEditor_Insert_Point)
        cMenu.MenuItems.Add(menuItemInsertPoint)
        AddHandler menuItemInsertPoint.Click, AddressOf Me.ContextMenuInsertPoint

        menuItemInsertPulse = New MenuItem(My.Resources.FiberViewResource.rs_frmShapeEditor_Insert_Pulse)
        cMenu.MenuItems.Add(menuItemInsertPulse)
        AddHandler menuItemInsertPulse.Click, AddressOf Me.ContextMenuInsertPulse

        menuItemInsertRamp = New MenuItem(My.Resources.FiberViewResource.rs_frmShapeEditor_Insert_Ramp)
        cMenu.MenuItems.Add(menuItemInsertRamp)
        AddHandler menuItemInsertRamp.Click, AddressOf Me.ContextMenuInsertRamp

        menuItemInsertLevel = New MenuItem(My.Resources.FiberViewResource.rs_frmShapeEditor_Insert_Level)
        cMenu.MenuItems.Add(menuItemInsertLevel)
        AddHandler menuItemInsertLevel.Click, AddressOf Me.ContextMenuInsertLevel

        ' A caption of "-" makes WinForms draw a separator, which sets the insert items apart from
        ' the delete items.
        cMenu.MenuItems.Add("-")

        menuItemDeleteSelectedDataPoint = New MenuItem(My.Resources.FiberViewResource.rs_frmShapeEditor_Delete_Selected_Point)
        cMenu.MenuItems.Add(menuItemDeleteSelectedDataPoint)
        AddHandler menuItemDeleteSelectedDataPoint.Click, AddressOf Me.DeleteSelectedDataPoint

        cMenu.MenuItems.Add("-")

        menuItemDeleteAllDataPoints = New MenuItem(My.Resources.FiberViewResource.rs_frmShapeEditor_Delete_All_Points)
        cMenu.MenuItems.Add(menuItemDeleteAllDataPoints)
        AddHandler menuItemDeleteAllDataPoints.Click, AddressOf Me.DeleteAllDataPoints

        ' A right-click on the canvas now shows this menu, with its entries in the order they were
        ' added.
        picCanvas.ContextMenu = cMenu

    End Sub

#End Region

End Class

''' <summary>
''' A class holding all the information for a user defined data point
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class objDataPoint
    ''' <summary>
    ''' Location and the Duration and Power values are separate fields, and the constructor derives
    ''' none from another, so code that changes one must keep the others in step.
    ''' </summary>
    Public Location As Point
    Public Moveable As Boolean
    Public Duration As Single
    Public Power As Single
    Public Selected As Boolean

    ''' <summary>
    ''' Copies each argument straight into its field with no checks, so any range rules fall to the
    ''' caller.
    ''' </summary>
    Public Sub New(ByVal Location As Point, ByVal Moveable As Boolean, ByVal Duration As Single, ByVal Power As Single, ByVal Selected As Boolean)
        Me.Location = Location
        Me.Moveable = Moveable
        Me.Duration = Duration
        Me.Power = Power
        Me.Selected = Selected
    End Sub

End Class
