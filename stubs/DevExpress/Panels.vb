' Stand-in for DevExpress tab pages, flyout panels, the progress panel and the wait form
' (XtraTab, FlyoutPanel, XtraWaitForm, XtraSplashScreen), built on Windows Forms.

Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraTab
    ''' <summary>A TabControl whose pages can be switched off (PageEnabled): such a page cannot be selected.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            Dim p = TryCast(e.TabPage, XtraTabPage)
            If p IsNot Nothing AndAlso Not p.PageEnabled Then e.Cancel = True
            MyBase.OnSelecting(e)
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Private _enabled As Boolean = True
        Public Property PageEnabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Enabled = value
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.Utils
    ''' <summary>
    ''' A panel hidden until ShowPopup, which shows it in its own borderless window at the top of
    ''' OwnerControl (so it stays usable while the screen behind it is disabled); HideBeakForm hides it.
    ''' </summary>
    Public Class FlyoutPanel
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Private _host As Form
        Public Property OwnerControl As Control
        Public ReadOnly Property OptionsBeakPanel As New FlyoutPanelBeakOptions
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            Visible = False
        End Sub

        Public Sub ShowPopup()
            If _host Is Nothing OrElse _host.IsDisposed Then
                Dim home = Parent
                _host = New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .ClientSize = Size, .KeyPreview = True}
                Dim ownerForm = If(OwnerControl, home)?.FindForm()
                If ownerForm IsNot Nothing Then _host.Owner = ownerForm
                If home IsNot Nothing AndAlso home.IsHandleCreated Then _host.Location = home.PointToScreen(Location)
                AddHandler _host.KeyDown, Sub(s, e) OnKeyDown(e)
                AddHandler _host.FormClosing, Sub(s, e)
                                                  If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True : _host.Hide()
                                              End Sub
                Parent = _host
                Dock = DockStyle.Fill
            End If
            If OwnerControl IsNot Nothing AndAlso OwnerControl.IsHandleCreated Then
                Dim p = OwnerControl.PointToScreen(Point.Empty)
                _host.Location = New Point(p.X + (OwnerControl.Width - _host.Width) \ 2, p.Y)
            End If
            Visible = True
            _host.Show()
            _host.BringToFront()
        End Sub

        Public Sub HidePopup()
            If _host IsNot Nothing AndAlso Not _host.IsDisposed Then _host.Hide()
        End Sub

        Public Sub HideBeakForm()
            HidePopup()
        End Sub
    End Class

    Public Class FlyoutPanelControl
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property FlyoutPanel As FlyoutPanel
    End Class
End Namespace

Namespace DevExpress.XtraWaitForm
    ''' <summary>Shows a caption and a description (the wait forms put one on themselves).</summary>
    Public Class ProgressPanel
        Inherits Control
        Private _caption As String = "Loading"
        Private _description As String = "Please wait..."
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property AppearanceDescription As New AppearanceObject
        Public Property BarAnimationElementThickness As Integer
        Public Property ContentAlignment As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property ImageHorzOffset As Integer
        Public Property WaitAnimationType As DevExpress.Utils.Animation.WaitingAnimatorType
        Public Property AutoHeight As Boolean

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : Invalidate()
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value : Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Only the caption and description texts are painted here. No waiting indicator is drawn,
        ''' and WaitAnimationType, BarAnimationElementThickness, ContentAlignment and AutoHeight
        ''' have no effect, unlike DevExpress, whose ProgressPanel animates an indicator beside the
        ''' texts.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Appearance.BackColor <> Color.Empty Then e.Graphics.Clear(Appearance.BackColor)
            Dim fc = If(AppearanceCaption.Font, New Font(Font.FontFamily, Font.Size + 2, FontStyle.Bold))
            Dim fd = If(AppearanceDescription.Font, Font)
            Dim x = 10 + ImageHorzOffset
            Dim hc = TextRenderer.MeasureText(If(_caption, ""), fc).Height
            Dim hd = TextRenderer.MeasureText(If(_description, ""), fd).Height
            Dim y = Math.Max(0, (Height - hc - hd) \ 2)
            Dim colour = If(Appearance.ForeColor <> Color.Empty, Appearance.ForeColor, ForeColor)
            TextRenderer.DrawText(e.Graphics, _caption, fc, New Point(x, y), If(AppearanceCaption.ForeColor <> Color.Empty, AppearanceCaption.ForeColor, colour))
            TextRenderer.DrawText(e.Graphics, _description, fd, New Point(x, y + hc), If(AppearanceDescription.ForeColor <> Color.Empty, AppearanceDescription.ForeColor, colour))
        End Sub
    End Class

    ''' <summary>Base of the program's wait forms: SplashScreenManager shows one and hands it the description.</summary>
    Public Class WaitForm
        Inherits Form

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            TopMost = True
        End Sub

        Public Overridable Sub SetCaption(caption As String)
            Dim p = FindPanel(Me)
            If p IsNot Nothing Then p.Caption = caption
        End Sub

        Public Overridable Sub SetDescription(description As String)
            Dim p = FindPanel(Me)
            If p IsNot Nothing Then p.Description = description
        End Sub

        Public Overridable Sub ProcessCommand(cmd As [Enum], arg As Object)
        End Sub

        Friend Shared Function FindPanel(c As Control) As ProgressPanel
            For Each child As Control In c.Controls
                Dim p = If(TryCast(child, ProgressPanel), FindPanel(child))
                If p IsNot Nothing Then Return p
            Next
            Return Nothing
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraSplashScreen
    ''' <summary>Shows one wait form at a time (modeless, on top); closing when none is open does nothing.</summary>
    Public Class SplashScreenManager
        Private Shared _form As Form
        Private Shared ReadOnly _default As New SplashScreenManager

        Public Shared ReadOnly Property [Default] As SplashScreenManager
            Get
                Return _default
            End Get
        End Property

        ''' <summary>
        ''' useFadeIn and useFadeOut are ignored, and the form is created and shown on the calling
        ''' thread, unlike DevExpress, which runs the wait form on a separate thread and can fade it
        ''' in and out.
        ''' </summary>
        Public Shared Sub ShowForm(formType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            CloseForm(False)
            _form = DirectCast(Activator.CreateInstance(formType), Form)
            _form.Show()
            _form.Refresh()
        End Sub

        ''' <summary>
        ''' Both arguments are ignored. Closing when no form is shown just returns, unlike
        ''' DevExpress, which throws when throwExceptionIfAlreadyClosed is True (the default), and
        ''' the call never waits for the form to finish closing.
        ''' </summary>
        Public Shared Sub CloseForm(Optional throwExceptionIfAlreadyClosed As Boolean = True, Optional waitForSplashFormClose As Boolean = False)
            Dim f = _form
            _form = Nothing
            If f Is Nothing OrElse f.IsDisposed Then Return
            If f.InvokeRequired Then
                f.Invoke(New MethodInvoker(Sub() f.Close()))
            Else
                f.Close()
            End If
        End Sub

        Public Sub SetWaitFormDescription(description As String)
            Dim f = _form
            If f Is Nothing OrElse f.IsDisposed Then Return
            Dim apply = Sub()
                            Dim w = TryCast(f, DevExpress.XtraWaitForm.WaitForm)
                            If w IsNot Nothing Then
                                w.SetDescription(description)
                            Else
                                Dim p = DevExpress.XtraWaitForm.WaitForm.FindPanel(f)
                                If p IsNot Nothing Then p.Description = description
                            End If
                            f.Refresh()
                        End Sub
            If f.InvokeRequired Then f.Invoke(apply) Else apply()
        End Sub
    End Class
End Namespace
