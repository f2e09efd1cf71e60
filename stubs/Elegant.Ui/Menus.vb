' Remplaçant des menus Elegant.Ui (bibliothèque introuvable ici) : menu surgissant, menu
' d'application avec son volet de droite, liste des fichiers récents, thème et cadre de fenêtre.
Imports System.ComponentModel

Public Enum PopupPlacementMode
    Bottom
    Right
End Enum

Public Enum RibbonApplicationButtonStyle
    Office2007
    Windows7
End Enum

Public Enum QuickAccessToolbarPlacementMode
    Above
    Below
End Enum

Public Enum EmbeddedTheme
    Office2007Blue
End Enum

Public Enum Product
    Ribbon
End Enum

Public NotInheritable Class SkinManager
    ' Le thème ne change que l'apparence : rien à charger ici
    Public Shared Sub LoadEmbeddedTheme(ByVal vfnTheme As EmbeddedTheme, ByVal vfnProduit As Product)
    End Sub
End Class

Public Class FormFrameSkinner
    Inherits Component

    ''' <summary>
    ''' Form is only stored. This stub never restyles the window frame, unlike Elegant.Ui, where
    ''' assigning the form gives it the themed ribbon frame.
    ''' </summary>
    Public Property Form As Form
End Class

Public Class PopupMenu
    Inherits Component
    Implements ISupportInitialize

    Public ReadOnly Property Items As New List(Of Control)
    Public Property PlacementMode As PopupPlacementMode
    Public Property Size As Size

    ' Les entrées en colonne, à la largeur de la plus large ; le contenu est rangé dans vfnPanneau
    Protected Function fnColonne(ByVal vfnPanneau As Control, ByVal vfnLargeurMin As Integer) As Size
        Dim vLargeur As Integer = vfnLargeurMin
        For Each vEntree In Items
            vEntree.Font = vfnPanneau.Font
            If TypeOf vEntree Is Button Then vLargeur = Math.Max(vLargeur, CType(vEntree, Button).fnLargeurLigne())
        Next
        Dim vY As Integer = 2
        For Each vEntree In Items
            Dim vHauteur As Integer = If(TypeOf vEntree Is Separator, 5, 22)
            vfnPanneau.Controls.Add(vEntree)
            vEntree.SetBounds(2, vY, vLargeur, vHauteur)
            vY += vHauteur
        Next
        Return New Size(vLargeur + 4, vY + 2)
    End Function

    Protected Overridable Function fnContenu(ByVal vfnPolice As Font) As Control
        Dim vPanneau As New Panel With {.BackColor = Color.White, .Font = vfnPolice}
        vPanneau.Size = fnColonne(vPanneau, 138)
        Return vPanneau
    End Function

    Friend Sub fnAfficher(ByVal vfnProprietaire As Control, ByVal vfnPosition As Point)
        Dim vContenu = fnContenu(vfnProprietaire.Font)
        Dim vFenetre As New ToolStripDropDown With {.Padding = Padding.Empty}
        vContenu.Tag = vFenetre
        Dim vHote As New ToolStripControlHost(vContenu) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False, .Size = vContenu.Size}
        vFenetre.Items.Add(vHote)
        vFenetre.Show(vfnProprietaire, vfnPosition)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class ApplicationMenu
    Inherits PopupMenu

    Public Property RightPaneControl As Control
    Public Property ContentMinimumHeight As Integer
    ''' <summary>
    ''' The Exit and Options button properties are only stored. fnContenu never draws these buttons,
    ''' unlike Elegant.Ui's application menu, which shows them below the menu when they are visible.
    ''' </summary>
    Public Property ExitButtonAccessibleDescription As String
    Public Property ExitButtonAccessibleName As String
    Public Property ExitButtonCommandName As String
    Public Property ExitButtonText As String
    Public Property ExitButtonVisible As Boolean
    Public Property OptionsButtonAccessibleDescription As String
    Public Property OptionsButtonAccessibleName As String
    Public Property OptionsButtonCommandName As String
    Public Property OptionsButtonVisible As Boolean

    ' Les entrées à gauche, le volet de droite à côté
    Protected Overrides Function fnContenu(ByVal vfnPolice As Font) As Control
        Dim vPanneau As New Panel With {.BackColor = Color.White, .Font = vfnPolice, .BorderStyle = BorderStyle.FixedSingle}
        Dim vColonne = fnColonne(vPanneau, 201)
        Dim vTaille = vColonne
        If RightPaneControl IsNot Nothing Then
            vPanneau.Controls.Add(RightPaneControl)
            RightPaneControl.SetBounds(vColonne.Width + 4, 2, 300, Math.Max(vColonne.Height - 4, 200))
            vTaille = New Size(vColonne.Width + 308, Math.Max(vColonne.Height, 204))
        End If
        vPanneau.Size = vTaille
        Return vPanneau
    End Function
End Class

Public Class RecentDocumentsControlItemClickEventArgs
    Inherits EventArgs

    Public ReadOnly Property Item As String

    Public Sub New(ByVal vfnElement As String)
        Item = vfnElement
    End Sub
End Class

Public Class RecentDocumentsControl
    Inherits Control

    Private Const vHauteurLigne As Integer = 20
    Private vTitre As String = ""

    Public ReadOnly Property Items As New List(Of String)
    Public Event ItemClick As EventHandler(Of RecentDocumentsControlItemClickEventArgs)

    Public Property Caption As String
        Get
            Return vTitre
        End Get
        Set(ByVal value As String)
            vTitre = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Using vGras As New Font(Font, FontStyle.Bold)
            TextRenderer.DrawText(e.Graphics, vTitre, vGras, New Point(4, 4), ForeColor)
        End Using
        e.Graphics.DrawLine(Pens.Silver, 4, vHauteurLigne + 2, Width - 4, vHauteurLigne + 2)
        For vCpt As Integer = 0 To Items.Count - 1
            TextRenderer.DrawText(e.Graphics, (vCpt + 1) & "  " & IO.Path.GetFileName(Items(vCpt).Replace("\", "/")), Font, New Rectangle(4, (vCpt + 1) * vHauteurLigne + 6, Width - 8, vHauteurLigne), ForeColor, TextFormatFlags.EndEllipsis)
        Next
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim vIndex As Integer = (e.Y - 6) \ vHauteurLigne - 1
        If e.Y < vHauteurLigne + 6 OrElse vIndex >= Items.Count Then Exit Sub
        Dim vElement = Items(vIndex)
        Button.fnFermerPopup(Me)
        RaiseEvent ItemClick(Me, New RecentDocumentsControlItemClickEventArgs(vElement))
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        Invalidate()
    End Sub
End Class
