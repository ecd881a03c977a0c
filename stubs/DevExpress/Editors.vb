' Stand-in for DevExpress XtraEditors (repository items, ProgressBarControl, LabelControl, SeparatorControl,
' CheckedListBoxControl, TextEdit, tiles), built on Windows Forms controls.

Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>Editor settings a grid column (ColumnEdit) or an editor (Properties) uses; the grid shows check items as check boxes and picture items as images.</summary>
    Public Class RepositoryItem
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property CheckStyle As CheckStyles
        Public Property PictureChecked As Image
        Public Property PictureUnchecked As Image
        Public Property PictureGrayed As Image
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem
        ''' <summary>
        ''' The buttons are only kept: no button is drawn and there is no ButtonClick event, unlike
        ''' DevExpress. A grid column using this item shows a plain text cell.
        ''' </summary>
        Public ReadOnly Property Buttons As New EditorButtonCollection
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Public Property InitialImage As Image
        Public Property PictureStoreMode As PictureStoreMode
        Public Property ZoomAccelerationFactor As Double = 1
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Private ReadOnly _owner As DevExpress.XtraEditors.ProgressBarControl
        Private _maximum As Integer = 100
        ''' <summary>
        ''' ShowTitle, BorderStyle, the colours, FlowAnimationEnabled and ProgressViewStyle are only
        ''' kept. The Windows Forms ProgressBar draws the bar, so no title text or custom colours
        ''' appear as they do in DevExpress.
        ''' </summary>
        Public Property ShowTitle As Boolean
        Public Property BorderStyle As BorderStyles
        Public Property StartColor As Color
        Public Property EndColor As Color
        Public Property FlowAnimationEnabled As Boolean
        Public Property ProgressViewStyle As ProgressViewStyle
        Public Property [Step] As Integer = 10

        Friend Sub New(owner As DevExpress.XtraEditors.ProgressBarControl)
            _owner = owner
        End Sub

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(value As Integer)
                _maximum = value
                _owner.ShowValue()
            End Set
        End Property
    End Class

    Public Class RepositoryItemCollection
        Inherits Collection(Of RepositoryItem)
        Public Sub AddRange(items As RepositoryItem())
            For Each i In items : Add(i) : Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum Alignment
        [Default]
        Center
    End Enum
    Public Enum LabelAutoSizeMode
        [Default]
        Horizontal
        Vertical
    End Enum
    Public Enum TileItemContentAlignment
        [Default]
        MiddleCenter
        MiddleLeft
        MiddleRight
    End Enum
    Public Enum TileItemSize
        [Default]
        Wide
    End Enum

    ''' <summary>A progress bar whose EditValue is any number (set, read and incremented by the callers).</summary>
    Public Class ProgressBarControl
        Inherits ProgressBar
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Private _value As Object = 0
        Public ReadOnly Property Properties As RepositoryItemProgressBar

        Public Sub New()
            Properties = New RepositoryItemProgressBar(Me)
        End Sub

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                ShowValue()
            End Set
        End Property

        Public Property Position As Integer
            Get
                Return CurrentValue()
            End Get
            Set(value As Integer)
                EditValue = value
            End Set
        End Property

        Private Function CurrentValue() As Integer
            Try
                Return If(_value Is Nothing OrElse IsDBNull(_value), 0, Convert.ToInt32(_value))
            Catch ex As Exception
                Return 0
            End Try
        End Function

        Friend Sub ShowValue()
            Maximum = Math.Max(Properties.Maximum, 0)
            [Step] = Properties.Step
            Value = Math.Max(Minimum, Math.Min(Maximum, CurrentValue()))
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property AutoSizeMode As LabelAutoSizeMode

        ''' <summary>
        ''' The Appearance colours and font are copied once, when the handle is created, so later
        ''' Appearance changes do not show, unlike DevExpress. AutoSizeMode is kept but not used.
        ''' </summary>
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            If Appearance.BackColor <> Color.Empty Then BackColor = Appearance.BackColor
            If Appearance.ForeColor <> Color.Empty Then ForeColor = Appearance.ForeColor
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
            MyBase.OnHandleCreated(e)
        End Sub
    End Class

    ''' <summary>Draws a thin line across (or down) its middle.</summary>
    Public Class SeparatorControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property LineAlignment As Alignment
        Public Property LineOrientation As Orientation = Orientation.Horizontal
        Public Property LineColor As Color = Color.Empty
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using pen As New Pen(If(LineColor = Color.Empty, SystemColors.ControlDark, LineColor))
                If LineOrientation = Orientation.Horizontal Then
                    e.Graphics.DrawLine(pen, Padding.Left, Height \ 2, Width - Padding.Right, Height \ 2)
                Else
                    e.Graphics.DrawLine(pen, Width \ 2, Padding.Top, Width \ 2, Height - Padding.Bottom)
                End If
            End Using
        End Sub
    End Class

    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As BorderStyles

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            If Appearance.BackColor <> Color.Empty Then BackColor = Appearance.BackColor
            If Appearance.ForeColor <> Color.Empty Then ForeColor = Appearance.ForeColor
            MyBase.OnHandleCreated(e)
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        ''' <summary>
        ''' Reading gives the Text string, not the object that was set: setting 5 reads back as "5",
        ''' and Nothing reads back as an empty string. DevExpress TextEdit returns the value as
        ''' assigned.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
    End Class

    ' ---- tiles: each tile of the visible groups is a button that raises its item's ItemClick ----

    Public Class TileControl
        Inherits FlowLayoutPanel
        Public ReadOnly Property Groups As New TileGroupCollection
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property AllowDrag As Boolean = True
        Public Property AllowDragTilesBetweenGroups As Boolean = True
        Public Property AllowItemHover As Boolean
        Public Property MaxId As Integer

        ''' <summary>
        ''' The buttons are built once, when the handle is created, so groups, items or Visible
        ''' changes made later do not show. Each tile is a flat button of fixed size, and drag,
        ''' hover, the Hovered and Pressed appearances and element alignment are ignored, unlike
        ''' DevExpress.
        ''' </summary>
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Controls.Clear()
            For Each g In Groups.Where(Function(x) x.Visible)
                For Each item In g.Items
                    Dim it = item
                    Dim b As New Button With {.Name = it.Name, .Size = If(it.ItemSize = TileItemSize.Wide, New Size(310, 150), New Size(150, 150)),
                        .Text = String.Join(" ", it.Elements.Select(Function(x) If(x.Text, "").Trim()).Where(Function(t) t <> "")),
                        .Image = it.Elements.Select(Function(x) x.Image).FirstOrDefault(Function(x) x IsNot Nothing),
                        .ImageAlign = ContentAlignment.MiddleLeft, .FlatStyle = FlatStyle.Flat, .Tag = it}
                    Dim n = it.AppearanceItem.Normal
                    If n.BackColor <> Color.Empty Then b.BackColor = n.BackColor
                    Dim f = it.Elements.Select(Function(x) x.Appearance.Normal.Font).FirstOrDefault(Function(x) x IsNot Nothing)
                    If f IsNot Nothing Then b.Font = f
                    AddHandler b.Click, Sub() it.PerformItemClick()
                    Controls.Add(b)
                Next
            Next
        End Sub
    End Class

    Public Class TileGroup
        Inherits System.ComponentModel.Component
        Public Property Name As String
        Public Property Visible As Boolean = True
        Public ReadOnly Property Items As New TileItemCollection
    End Class

    Public Class TileItem
        Inherits System.ComponentModel.Component
        Public Property Name As String
        Public Property Id As Integer
        Public Property ItemSize As TileItemSize
        Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property AppearanceItem As New TileItemAppearances
        Public ReadOnly Property Elements As New TileItemElementCollection
        Public Event ItemClick(sender As Object, e As TileItemEventArgs)

        Friend Sub PerformItemClick()
            RaiseEvent ItemClick(Me, New TileItemEventArgs(Me))
        End Sub
    End Class

    Public Class TileItemElement
        Public Property Text As String
        Public Property Image As Image
        Public Property ImageAlignment As TileItemContentAlignment
        Public Property TextAlignment As TileItemContentAlignment
        Public Property TextLocation As Point
        Public ReadOnly Property Appearance As New TileItemAppearances
    End Class

    Public Class TileItemAppearances
        Public ReadOnly Property Normal As New AppearanceObject
        Public ReadOnly Property Hovered As New AppearanceObject
        Public ReadOnly Property Pressed As New AppearanceObject
    End Class

    Public Class TileItemEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As TileItem
        Public Sub New(item As TileItem)
            Me.Item = item
        End Sub
    End Class

    Public Class TileGroupCollection
        Inherits Collection(Of TileGroup)
    End Class
    Public Class TileItemCollection
        Inherits Collection(Of TileItem)
    End Class
    Public Class TileItemElementCollection
        Inherits Collection(Of TileItemElement)
    End Class
End Namespace
