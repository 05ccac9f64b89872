' Stand-in for the DevComponents DotNetBar library (not served by any registry): the style
' and colour-scheme types. Colour and style settings are plain stored values here.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' Declares the style, border, corner, alignment, tab and colour-scheme enumerations, and plain
    ''' classes for colours, item and element styles, tab colour blends and rounded-corner shapes;
    ''' every class only keeps the values set on it or passed to its constructor and draws nothing.
    ''' </summary>
    Public Enum eDotNetBarStyle
        OfficeXP
        Office2003
        VS2005
        Office2007
        StyleManagerControlled
    End Enum

    Public Enum eColorSchemePart
        None
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eBorderType
        None
        SingleLine
        Etched
        RaisedOuter
    End Enum

    <Flags()> Public Enum eBorderSide
        None = 0
        Left = 1
        Right = 2
        Top = 4
        Bottom = 8
        All = 15
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    Public Enum eCornerType
        Inherit
        Square
        Rounded
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum eButtonColor
        Office2007WithBackground
        OrangeWithBackground
    End Enum

    Public Enum eImagePosition
        Left
        Right
        Top
        Bottom
    End Enum

    Public Enum eTabStripStyle
        Office2007Document
        VS2005Document
    End Enum

    Public Enum eTabLayoutType
        FitContainer
        FixedWithNavigationBox
    End Enum

    Public Enum eOrientation
        Horizontal
        Vertical
    End Enum

    ''' <summary>A colour given either directly or as a part of the colour scheme.</summary>
    Public Class ColorEx
        Public Property Color As Color = Color.Empty
        Public Property ColorSchemePart As eColorSchemePart = eColorSchemePart.None
    End Class

    ''' <summary>The Style of panels: stored values only.</summary>
    Public Class ItemStyle
        Public ReadOnly Property BackColor1 As New ColorEx
        Public ReadOnly Property BackColor2 As New ColorEx
        Public ReadOnly Property ForeColor As New ColorEx
        Public ReadOnly Property BorderColor As New ColorEx
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide = eBorderSide.All
        Public Property GradientAngle As Integer
        Public Property Alignment As StringAlignment
    End Class

    ''' <summary>The element style of labels, group panels and trees: stored values only.</summary>
    Public Class ElementStyle
        Inherits Component
        Public Property Name As String
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property TextColor As Color
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property TextLineAlignment As eStyleTextAlignment
    End Class

    Public Class BackgroundColorBlend
        Public Property Color As Color
        Public Property Position As Single
        Public Sub New(ByVal color As Color, ByVal position As Single)
            Me.Color = color
            Me.Position = position
        End Sub
    End Class

    Public Class BackgroundColorBlendCollection
        Inherits System.Collections.ObjectModel.Collection(Of BackgroundColorBlend)
        Public Sub AddRange(ByVal blends() As BackgroundColorBlend)
            For Each b As BackgroundColorBlend In blends
                Add(b)
            Next
        End Sub
    End Class

    Public Class TabColorScheme
        Public Property TabBackground As Color
        Public Property TabBackground2 As Color
        Public ReadOnly Property TabItemBackgroundColorBlend As New BackgroundColorBlendCollection
        Public ReadOnly Property TabItemHotBackgroundColorBlend As New BackgroundColorBlendCollection
        Public ReadOnly Property TabItemSelectedBackgroundColorBlend As New BackgroundColorBlendCollection
    End Class

    Public Class ShapeDescriptor
    End Class

    Public Class RoundRectangleShapeDescriptor
        Inherits ShapeDescriptor
        Public Property TopLeft As Integer
        Public Property TopRight As Integer
        Public Property BottomLeft As Integer
        Public Property BottomRight As Integer
        Public Sub New(ByVal topLeft As Integer, ByVal topRight As Integer, ByVal bottomLeft As Integer, ByVal bottomRight As Integer)
            Me.TopLeft = topLeft
            Me.TopRight = topRight
            Me.BottomLeft = bottomLeft
            Me.BottomRight = bottomRight
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Rendering

    Public Enum eOffice2007ColorScheme
        Blue
        Black
        Silver
        VistaGlass
    End Enum

End Namespace
