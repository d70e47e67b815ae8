' Stand-in for the Infragistics UltraExplorerBar side bar, a commercial Windows Forms control.
' It holds only the members that FormPrincipal's designer sets: the bar stacks its groups from the
' top, each a header with its text and its container below it, and leaves out the groups whose
' Visible is False.
Namespace Infragistics.Win

    Public Enum UIElementBorderStyle
        [Default]
        None
        Solid
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinExplorerBar

    Public Enum GroupStyle
        [Default]
        ControlContainer
        Office2010ListBar
    End Enum

    Public Enum ItemStyle
        [Default]
        TextOnly
    End Enum

    Public Enum UltraExplorerBarStyle
        [Default]
        Office2010
    End Enum

    Public Enum UltraExplorerBarViewStyle
        [Default]
        OfficeXP
    End Enum

    Public Class Margins
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
    End Class

    Public Class UltraExplorerBarGroupSettings
        Public Property ContainerHeight As Integer
        Public Property Style As GroupStyle
        Public ReadOnly Property ItemAreaOuterMargins As New Margins
    End Class

    Public Class UltraExplorerBarItemSettings
        Public Property Style As ItemStyle
    End Class

    Public Class UltraExplorerBarContainerControl
        Inherits System.Windows.Forms.Panel
    End Class

    Public Class UltraExplorerBarGroup
        Public Property Text As String
        Public Property Visible As Boolean = True
        Public Property Container As UltraExplorerBarContainerControl
        Public ReadOnly Property Settings As New UltraExplorerBarGroupSettings
        Friend ReadOnly Header As New System.Windows.Forms.Label With {
            .BackColor = System.Drawing.SystemColors.ActiveCaption,
            .ForeColor = System.Drawing.SystemColors.ActiveCaptionText,
            .Font = New System.Drawing.Font(System.Windows.Forms.Control.DefaultFont, System.Drawing.FontStyle.Bold),
            .TextAlign = System.Drawing.ContentAlignment.MiddleLeft,
            .Height = 22}
    End Class

    Public Class UltraExplorerBarGroupCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraExplorerBarGroup)

        Private ReadOnly Bar As UltraExplorerBar

        Friend Sub New(ByVal bar As UltraExplorerBar)
            Me.Bar = bar
        End Sub

        Public Sub AddRange(ByVal groups As UltraExplorerBarGroup())
            For Each grupo In groups
                Add(grupo)
                Bar.Controls.Add(grupo.Header)
            Next
            Bar.PerformLayout()
        End Sub
    End Class

    Public Class UltraExplorerBar
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
            Groups = New UltraExplorerBarGroupCollection(Me)
        End Sub

        Public ReadOnly Property Groups As UltraExplorerBarGroupCollection
        Public ReadOnly Property GroupSettings As New UltraExplorerBarGroupSettings
        Public ReadOnly Property ItemSettings As New UltraExplorerBarItemSettings
        Public ReadOnly Property Margins As New Margins
        Public Property BorderStyle As Infragistics.Win.UIElementBorderStyle
        Public Property ImageTransparentColor As System.Drawing.Color
        ''' <summary>
        ''' Style and ViewStyle, like ImageTransparentColor and the Style of the item and group
        ''' settings, are only stored in this stub and change nothing that is drawn, while the real
        ''' control renders its bar, groups and items by them.
        ''' </summary>
        Public Property Style As UltraExplorerBarStyle
        Public Property ViewStyle As UltraExplorerBarViewStyle

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As System.Windows.Forms.LayoutEventArgs)
            Dim y As Integer = Margins.Top
            Dim ancho As Integer = Math.Max(0, Width - Margins.Left - Margins.Right)
            For Each grupo In Groups
                grupo.Header.Visible = grupo.Visible
                If grupo.Container IsNot Nothing Then grupo.Container.Visible = grupo.Visible
                If grupo.Visible Then
                    grupo.Header.Text = grupo.Text
                    grupo.Header.SetBounds(Margins.Left, y, ancho, grupo.Header.Height)
                    y += grupo.Header.Height
                    If grupo.Container IsNot Nothing Then
                        grupo.Container.SetBounds(Margins.Left + GroupSettings.ItemAreaOuterMargins.Left, y,
                            Math.Max(0, ancho - GroupSettings.ItemAreaOuterMargins.Left - GroupSettings.ItemAreaOuterMargins.Right),
                            grupo.Settings.ContainerHeight)
                        y += grupo.Settings.ContainerHeight
                    End If
                    y += Margins.Top \ 2
                End If
            Next
            MyBase.OnLayout(levent)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            If BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid Then
                System.Windows.Forms.ControlPaint.DrawBorder(e.Graphics, ClientRectangle, System.Drawing.SystemColors.ControlDark, System.Windows.Forms.ButtonBorderStyle.Solid)
            End If
        End Sub
    End Class

End Namespace
