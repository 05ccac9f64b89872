' Holds the waveform form's construction, disposal and the private state that the rest of the
' class shares. The constructor only builds the designer controls. Dispose releases the designer
' component container when disposing, and the base form is then disposed. The fields hold layout
' offsets, view and dual-mode flags, saved viewport slots, a colour-name table and a resource
' lookup.
Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, components is left untouched.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

#Region "Dynamic Form Variables"
    Private PanelCounter As Integer = 0
    Private SelectedNode As String = "0"
    Private CurrentDFDID As Integer = 0
    Private DuelWaveColour As System.Drawing.Color = System.Drawing.Color.Red
    Private CurrentScanDisplay As Integer = 0
    Private boarder As Integer = 50
    Private indent As Integer = 10
    Private XIndent As Integer = 50
    Private fontHeight As Integer = 10
    Private TextLine1Offset As Integer = 430
    Private TextLine2Offset As Integer = 445
    Private CurveLabelX As Integer = 500
    Private WordAvailable As Boolean = False
    Private DuelModeActive As Boolean = False
    Private CurrentViewMode As Integer = 0
    ''' <summary>
    ''' An upper bound of 6 gives seven slots, indices 0 to 6, matching BScanViews.
    ''' </summary>
    Private ViewPortData(6) As Object 'storage of the Viewport Info when it is saved
    Private BScanViews(6) As DataStructures.T_BScanStore
    Private ViewPortinFocus As Integer = 0
    Private DuelViewModeSelected As Integer = 1
    Private PermissionsErrorShown As Boolean = False
    Private PictureBox1Update As Boolean = False
    ''' <summary>
    ''' Nine rows of three colour names, indexed by row 0 to 8 and column 0 to 2.
    ''' </summary>
    Private DFD_Screen_Colour(,) As String = {{"White", "Green", "Black"}, {"Black", "Black", "White"}, {"White", "White", "Black"}, {"Yellow", "Yellow", "Black"}, {"White", "Yellow", "Black"}, {"White", "Yellow", "Blue"}, {"White", "Green", "Blue"}, {"White", "Cyan", "Blue"}, {"Yellow", "White", "Black"}}
    ''' <summary>
    ''' Looks up resources under the base name "SDMS3.SDMS2_Main" in the assembly that holds this
    ''' form's type.
    ''' </summary>
    Private l_resource_manager As Resources.ResourceManager = New Resources.ResourceManager("SDMS3.SDMS2_Main", Me.GetType().Assembly)


#End Region

End Class
