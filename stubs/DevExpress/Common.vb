' Stand-in for DevExpress (shared pieces: enums, appearance and look-and-feel holders), built on Windows Forms.
' Appearance and option objects only keep what the designer files set.

Namespace DevExpress.Utils
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum
    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum
    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum
    Public Enum FormatType
        None
        Numeric
    End Enum

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Class AppearanceOptions
        Public Property UseTextOptions As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseImage As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property Font As Font
        Public Property FontSizeDelta As Integer
        Public Property Image As Image
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        ''' <summary>Copies the colours and font that are set onto a cell style.</summary>
        Friend Sub ApplyTo(s As DataGridViewCellStyle)
            ' Only colours that are not Color.Empty and a font that is set get copied. The Options
            ' Use flags, BackColor2, BorderColor, Image, FontSizeDelta and TextOptions play no
            ' part here, whereas DevExpress applies an appearance setting only while its Use flag
            ' is on.
            If BackColor <> Color.Empty Then s.BackColor = BackColor : s.SelectionBackColor = ControlPaint.Dark(BackColor, 0.1)
            If ForeColor <> Color.Empty Then s.ForeColor = ForeColor
            If Font IsNot Nothing Then s.Font = Font
        End Sub
        Friend Sub MergeFrom(a As AppearanceObject)
            If a.BackColor <> Color.Empty Then BackColor = a.BackColor
            If a.ForeColor <> Color.Empty Then ForeColor = a.ForeColor
            If a.Font IsNot Nothing Then Font = a.Font
        End Sub
    End Class

    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        ''' <summary>
        ''' FormatType is ignored here: any non-empty FormatString is applied to an IFormattable
        ''' value. DevExpress leaves values unformatted when FormatType is None.
        ''' </summary>
        Friend Function Format(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If String.IsNullOrEmpty(FormatString) OrElse Not TypeOf v Is IFormattable Then Return v.ToString()
            If FormatString.Contains("{0") Then Return String.Format(FormatString, v)
            Return String.Format("{0:" & FormatString & "}", v)
        End Function
    End Class

    Public Class FlyoutPanelBeakOptions
        Public Property BackColor As Color
    End Class
End Namespace

Namespace DevExpress.Utils.Animation
    Public Enum WaitingAnimatorType
        [Default]
        Ring
        Bar
        Line
    End Enum
End Namespace

Namespace DevExpress.Utils.Behaviors
    Public Class BehaviorManager
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Sub New()
        End Sub
        Public Sub New(container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum
    Public Enum SummaryItemType
        Sum
        Custom
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        Flat
        Style3D
        Skin
    End Enum
    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property SkinMaskColor As Color
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum CheckStyles
        Standard
        UserDefined
        Style14
        Style15
        Style16
    End Enum
    Public Enum BorderStyles
        [Default]
        Simple
    End Enum
    Public Enum ButtonPredefines
        Ellipsis
        Combo
    End Enum
    Public Enum PictureStoreMode
        [Default]
        Image
    End Enum
    Public Enum ProgressViewStyle
        Solid
        Broken
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class
    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)
        Public Sub AddRange(items As EditorButton())
            For Each b In items : Add(b) : Next
        End Sub
    End Class
End Namespace
