' Remplaçant de Microsoft.VisualBasic.PowerPacks (bibliothèque introuvable ici) : seulement ce
' que les fenêtres de capture et les règles appellent. Le conteneur ne couvre pas la fenêtre : il
' dessine ses formes sur son parent, dont les clics et le fond restent ceux de la fenêtre.
Imports System.Drawing.Drawing2D

Public Class ShapeContainer
    Inherits Control

    Public ReadOnly Property Shapes As New ShapeCollection(Me)
    Private vParent As Control

    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
        MyBase.SetBoundsCore(0, 0, 0, 0, specified)
    End Sub

    Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
        MyBase.OnParentChanged(e)
        If vParent IsNot Nothing Then RemoveHandler vParent.Paint, AddressOf fnDessiner
        vParent = Parent
        If vParent IsNot Nothing Then AddHandler vParent.Paint, AddressOf fnDessiner
    End Sub

    Private Sub fnDessiner(ByVal sender As Object, ByVal e As PaintEventArgs)
        For Each vForme As Shape In Shapes
            If vForme.Visible Then vForme.fnDessiner(e.Graphics)
        Next
    End Sub

    Friend Sub fnRedessiner()
        If vParent IsNot Nothing Then vParent.Invalidate()
    End Sub
End Class

Public Class ShapeCollection
    Inherits List(Of Shape)

    Private vConteneur As ShapeContainer

    Friend Sub New(ByVal vfnConteneur As ShapeContainer)
        vConteneur = vfnConteneur
    End Sub

    ''' <summary>
    ''' Only shapes given to AddRange are linked to the container. Shapes put in with the inherited
    ''' Add get no container, so changing them never repaints, unlike PowerPacks, where Add sets the
    ''' shape's parent.
    ''' </summary>
    Public Shadows Sub AddRange(ByVal vfnFormes As Shape())
        For Each vForme In vfnFormes
            vForme.vConteneur = vConteneur
        Next
        MyBase.AddRange(vfnFormes)
        vConteneur.fnRedessiner()
    End Sub
End Class

Public MustInherit Class Shape
    Friend vConteneur As ShapeContainer
    Private vVisible As Boolean = True
    Private vCouleur As Color = Color.Black

    Public Property Name As String
    ''' <summary>
    ''' Enabled is only stored, since this stub raises no mouse events at all.
    ''' </summary>
    Public Property Enabled As Boolean = True

    Public Property Visible As Boolean
        Get
            Return vVisible
        End Get
        Set(ByVal value As Boolean)
            vVisible = value
            fnRedessiner()
        End Set
    End Property

    Public Property BorderColor As Color
        Get
            Return vCouleur
        End Get
        Set(ByVal value As Color)
            vCouleur = value
            fnRedessiner()
        End Set
    End Property

    Protected Sub fnRedessiner()
        If vConteneur IsNot Nothing Then vConteneur.fnRedessiner()
    End Sub

    Friend MustOverride Sub fnDessiner(ByVal g As Graphics)
End Class

Public Class RectangleShape
    Inherits Shape

    Private vRect As New Rectangle(0, 0, 75, 23)
    Private vStyle As DashStyle = DashStyle.Solid
    Private vEpaisseur As Integer = 1

    ''' <summary>
    ''' Stored but never used: this rectangle draws only its border, with no background image.
    ''' </summary>
    Public Property BackgroundImageLayout As ImageLayout

    Public Property BorderStyle As DashStyle
        Get
            Return vStyle
        End Get
        Set(ByVal value As DashStyle)
            vStyle = value
            fnRedessiner()
        End Set
    End Property

    Public Property BorderWidth As Integer
        Get
            Return vEpaisseur
        End Get
        Set(ByVal value As Integer)
            vEpaisseur = value
            fnRedessiner()
        End Set
    End Property

    Public Property Location As Point
        Get
            Return vRect.Location
        End Get
        Set(ByVal value As Point)
            vRect.Location = value
            fnRedessiner()
        End Set
    End Property

    Public Property Size As Size
        Get
            Return vRect.Size
        End Get
        Set(ByVal value As Size)
            vRect.Size = value
            fnRedessiner()
        End Set
    End Property

    Public Property Left As Integer
        Get
            Return vRect.X
        End Get
        Set(ByVal value As Integer)
            Location = New Point(value, vRect.Y)
        End Set
    End Property

    Public Property Top As Integer
        Get
            Return vRect.Y
        End Get
        Set(ByVal value As Integer)
            Location = New Point(vRect.X, value)
        End Set
    End Property

    Public Property Width As Integer
        Get
            Return vRect.Width
        End Get
        Set(ByVal value As Integer)
            Size = New Size(value, vRect.Height)
        End Set
    End Property

    Public Property Height As Integer
        Get
            Return vRect.Height
        End Get
        Set(ByVal value As Integer)
            Size = New Size(vRect.Width, value)
        End Set
    End Property

    Friend Overrides Sub fnDessiner(ByVal g As Graphics)
        Using vStylo As New Pen(BorderColor, vEpaisseur)
            vStylo.DashStyle = vStyle
            g.DrawRectangle(vStylo, vRect)
        End Using
    End Sub
End Class

Public Class LineShape
    Inherits Shape

    Private vX1, vY1, vX2, vY2 As Integer

    Public Property X1 As Integer
        Get
            Return vX1
        End Get
        Set(ByVal value As Integer)
            vX1 = value
            fnRedessiner()
        End Set
    End Property

    Public Property Y1 As Integer
        Get
            Return vY1
        End Get
        Set(ByVal value As Integer)
            vY1 = value
            fnRedessiner()
        End Set
    End Property

    Public Property X2 As Integer
        Get
            Return vX2
        End Get
        Set(ByVal value As Integer)
            vX2 = value
            fnRedessiner()
        End Set
    End Property

    Public Property Y2 As Integer
        Get
            Return vY2
        End Get
        Set(ByVal value As Integer)
            vY2 = value
            fnRedessiner()
        End Set
    End Property

    Friend Overrides Sub fnDessiner(ByVal g As Graphics)
        ' Always drawn one pixel wide and solid; a PowerPacks LineShape also honours BorderWidth
        ' and BorderStyle.
        Using vStylo As New Pen(BorderColor)
            g.DrawLine(vStylo, vX1, vY1, vX2, vY2)
        End Using
    End Sub
End Class
