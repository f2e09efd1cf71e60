' Remplaçant du ruban Elegant.Ui (bibliothèque introuvable ici) : seulement ce que fMain appelle,
' sur des contrôles Windows Forms ordinaires. Le ruban montre ses onglets et son bouton
' d'application ; les pages rangent leurs groupes, les groupes leurs boutons en colonnes.
Imports System.ComponentModel

Public Class Ribbon
    Inherits Control
    Implements ISupportInitialize

    Private Const vHauteurOnglets As Integer = 24
    Private vPageCourante As RibbonTabPage

    Public ReadOnly Property TabPages As RibbonTabPageCollection
    Public Property ApplicationButtonPopup As ApplicationMenu
    Public Property ApplicationButtonText As String = ""
    Public Property ApplicationButtonAccessibleDescription As String
    Public Property ApplicationButtonAccessibleName As String
    Public Property ApplicationButtonAnimationEnabled As Boolean
    Public Property ApplicationButtonStyle As RibbonApplicationButtonStyle
    ''' <summary>
    ''' The title bar, help, minimize and quick access toolbar settings are only stored. This stub
    ''' draws none of those parts, unlike Elegant.Ui's ribbon.
    ''' </summary>
    Public Property CustomTitleBarEnabled As Boolean
    Public Property HelpButtonAccessibleDescription As String
    Public Property HelpButtonAccessibleName As String
    Public Property Id As String
    Public Property MinimizeButtonAccessibleDescription As String
    Public Property MinimizeButtonAccessibleName As String
    Public Property QuickAccessToolbarCustomizationDialogEnabled As Boolean
    Public Property QuickAccessToolbarCustomizationEnabled As Boolean
    Public Property QuickAccessToolbarPlacementMode As QuickAccessToolbarPlacementMode

    Public Sub New()
        TabPages = New RibbonTabPageCollection(Me)
        DoubleBuffered = True
        BackColor = Color.FromArgb(223, 233, 245)
    End Sub

    Public Property CurrentTabPage As RibbonTabPage
        Get
            Return vPageCourante
        End Get
        Set(ByVal value As RibbonTabPage)
            vPageCourante = value
            For Each vPage In TabPages
                vPage.Visible = vPage Is value
            Next
            PerformLayout()
            Invalidate()
        End Set
    End Property

    ' Rectangle du bouton d'application puis de chaque onglet, de gauche à droite
    Private Function fnZones() As List(Of Rectangle)
        Dim vZones As New List(Of Rectangle)
        Dim vX As Integer = 0
        For vCpt As Integer = -1 To TabPages.Count - 1
            Dim vTexte As String = If(vCpt < 0, ApplicationButtonText, TabPages(vCpt).Text)
            Dim vLargeur As Integer = TextRenderer.MeasureText(vTexte, Font).Width + 24
            vZones.Add(New Rectangle(vX, 0, vLargeur, vHauteurOnglets))
            vX += vLargeur + 2
        Next
        Return vZones
    End Function

    Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
        For Each vPage In TabPages
            vPage.SetBounds(0, vHauteurOnglets, Width, Height - vHauteurOnglets)
        Next
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim vZones = fnZones()
        e.Graphics.FillRectangle(Brushes.RoyalBlue, vZones(0))
        TextRenderer.DrawText(e.Graphics, ApplicationButtonText, Font, vZones(0), Color.White)
        For vCpt As Integer = 0 To TabPages.Count - 1
            Dim vPage = TabPages(vCpt)
            If vPage Is vPageCourante Then e.Graphics.FillRectangle(Brushes.White, vZones(vCpt + 1))
            TextRenderer.DrawText(e.Graphics, vPage.Text, Font, vZones(vCpt + 1), If(vPage.Enabled, ForeColor, SystemColors.GrayText))
        Next
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim vZones = fnZones()
        If vZones(0).Contains(e.Location) Then
            If ApplicationButtonPopup IsNot Nothing Then ApplicationButtonPopup.fnAfficher(Me, New Point(0, vHauteurOnglets))
            Exit Sub
        End If
        For vCpt As Integer = 0 To TabPages.Count - 1
            If vZones(vCpt + 1).Contains(e.Location) AndAlso TabPages(vCpt).Enabled Then CurrentTabPage = TabPages(vCpt)
        Next
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class RibbonTabPageCollection
    Inherits ObjectModel.Collection(Of RibbonTabPage)

    Private vRuban As Ribbon

    Friend Sub New(ByVal vfnRuban As Ribbon)
        vRuban = vfnRuban
    End Sub

    Public Sub AddRange(ByVal vfnPages As RibbonTabPage())
        For Each vPage In vfnPages
            Add(vPage)
        Next
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As RibbonTabPage)
        MyBase.InsertItem(index, item)
        item.Visible = item Is vRuban.CurrentTabPage
        vRuban.Controls.Add(item)
        AddHandler item.EnabledChanged, Sub() vRuban.Invalidate()
    End Sub
End Class

Public Class RibbonTabPage
    Inherits Panel
    Implements ISupportInitialize

    Public Property Id As String
    Public Property KeyTip As String

    Public Sub New()
        BackColor = Color.White
    End Sub

    Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
        Dim vX As Integer = 4
        For Each vGroupe As Control In Controls
            vGroupe.PerformLayout()
            vGroupe.Location = New Point(vX, 3)
            vX += vGroupe.Width + 2
        Next
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class RibbonGroup
    Inherits Panel
    Implements ISupportInitialize

    ' Hauteur d'un grand bouton : les petits s'empilent par trois dans une colonne
    Private Const vHauteurContenu As Integer = 66

    Public Property Id As String
    ''' <summary>
    ''' Both dialog launcher properties are only stored. This stub draws no launcher button beside
    ''' the group caption, unlike Elegant.Ui, which shows one there when it is visible.
    ''' </summary>
    Public Property DialogLauncherButtonEnabled As Boolean
    Public Property DialogLauncherButtonVisible As Boolean
    Public Property FlowDirection As FlowDirection = FlowDirection.LeftToRight

    Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
        Dim vX As Integer = 4, vY As Integer = 2, vLargeurColonne As Integer = 0
        For Each vControle As Control In Controls
            Dim vTaille = fnTailleDansGroupe(vControle)
            If FlowDirection = FlowDirection.TopDown Then
                If vY > 2 AndAlso vY + vTaille.Height > vHauteurContenu + 2 Then
                    vX += vLargeurColonne + 4 : vY = 2 : vLargeurColonne = 0
                End If
                vControle.SetBounds(vX, vY, vTaille.Width, vTaille.Height)
                vY += vTaille.Height
                vLargeurColonne = Math.Max(vLargeurColonne, vTaille.Width)
            Else
                vControle.SetBounds(vX, 2, vTaille.Width, vTaille.Height)
                vX += vTaille.Width + 4
            End If
        Next
        If FlowDirection = FlowDirection.TopDown Then vX += vLargeurColonne + 4
        Size = New Size(Math.Max(vX, TextRenderer.MeasureText(Text, Font).Width + 8), vHauteurContenu + 22)
    End Sub

    Private Function fnTailleDansGroupe(ByVal vfnControle As Control) As Size
        If TypeOf vfnControle Is Separator Then Return New Size(2, vHauteurContenu - 8)
        Dim vBouton = TryCast(vfnControle, Button)
        If vBouton IsNot Nothing AndAlso vBouton.fnGrand() Then
            Return New Size(Math.Max(vBouton.Width, vBouton.GetPreferredSize(Size.Empty).Width), vHauteurContenu)
        End If
        Return New Size(vfnControle.GetPreferredSize(Size.Empty).Width, 22)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim vZone As New Rectangle(0, Height - 20, Width, 18)
        TextRenderer.DrawText(e.Graphics, Text, Font, vZone, If(Enabled, SystemColors.GrayText, SystemColors.ControlDark))
        e.Graphics.DrawLine(Pens.LightSteelBlue, Width - 1, 2, Width - 1, Height - 4)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
