' Stand-in for the DevComponents DotNetBar library (not served by any registry): the text box,
' combo box, check box and group panel controls, and the combo items, on plain Windows Forms
' controls.
Imports DevComponents.DotNetBar

Namespace DevComponents.DotNetBar.Controls

    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
    End Class

    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
    End Class

    ''' <summary>A panel with its Text as a title.</summary>
    Public Class GroupPanel
        Inherits GroupBox
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
        Public Property DrawTitleBox As Boolean
        Public Property TitleImage As Image
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
    End Class

End Namespace

Namespace DevComponents.Editors

    ''' <summary>An entry of a combo box, shown by its Text.</summary>
    Public Class ComboItem
        Inherits System.ComponentModel.Component
        Public Property Text As String = ""
        Public Property FontName As String
        Public Property Image As Image
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Namespace
