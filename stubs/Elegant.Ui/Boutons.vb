' Remplaçant des boutons Elegant.Ui (bibliothèque introuvable ici) : bouton, liste déroulante,
' bouton bascule et séparateur, dessinés simplement. Un grand bouton met son image au-dessus du
' texte, un petit à gauche.

Public Enum ButtonState
    Normal
    Disabled
End Enum

Public Enum SeparatorOrientation
    Vertical
    Horizontal
End Enum

Public Class ControlImage
    Public ReadOnly Property StateName As String
    Public Property Image As Image

    Public Sub New(ByVal vfnEtat As String, ByVal vfnImage As Image)
        StateName = vfnEtat
        Image = vfnImage
    End Sub
End Class

Public Class ControlImageCollection
    Public ReadOnly Property Images As New List(Of ControlImage)
    Friend vProprietaire As Control

    ' Remplace l'image de cet état, ou l'ajoute
    Public Sub SetImage(ByVal vfnEtat As ButtonState, ByVal vfnImage As Image)
        Images.RemoveAll(Function(vImage) vImage.StateName = vfnEtat.ToString())
        Images.Add(New ControlImage(vfnEtat.ToString(), vfnImage))
        If vProprietaire IsNot Nothing Then vProprietaire.Invalidate()
    End Sub

    Friend Function fnImage(ByVal vfnEtat As ButtonState) As Image
        For Each vImage In Images
            If vImage.StateName = vfnEtat.ToString() Then Return vImage.Image
        Next
        Return Nothing
    End Function
End Class

Public Class Button
    Inherits Control

    Public ReadOnly Property LargeImages As New ControlImageCollection
    Public ReadOnly Property SmallImages As New ControlImageCollection
    Public Property Id As String
    ''' <summary>
    ''' KeyTip is only stored here. This stub shows no key tips when Alt is pressed, unlike
    ''' Elegant.Ui, which shows them over ribbon controls.
    ''' </summary>
    Public Property KeyTip As String
    Public Property InformativenessMaximumLevel As String

    Public Sub New()
        LargeImages.vProprietaire = Me
        SmallImages.vProprietaire = Me
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    Public ReadOnly Property DefaultSmallImage As Image
        Get
            Return SmallImages.fnImage(ButtonState.Normal)
        End Get
    End Property

    Public ReadOnly Property DefaultLargeImage As Image
        Get
            Return LargeImages.fnImage(ButtonState.Normal)
        End Get
    End Property

    ' Un bouton qui n'a qu'une grande image est un grand bouton du ruban
    Friend Function fnGrand() As Boolean
        Return LargeImages.Images.Count > 0 AndAlso SmallImages.Images.Count = 0
    End Function

    Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
        If fnGrand() Then Return New Size(Math.Max(40, Math.Min(TextRenderer.MeasureText(Text, Font).Width + 8, 90)), 66)
        Return New Size(fnLargeurLigne(), 22)
    End Function

    ' Largeur en petit bouton ou en entrée de menu : image, texte et flèche
    Friend Function fnLargeurLigne() As Integer
        Return TextRenderer.MeasureText(Text, Font).Width + 34
    End Function

    Protected Overridable Function fnEnfonce() As Boolean
        Return False
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim vCouleur As Color = If(Enabled, ForeColor, SystemColors.GrayText)
        If fnEnfonce() Then e.Graphics.FillRectangle(Brushes.LightSkyBlue, ClientRectangle)
        If Height >= 40 Then
            Dim vImage = If(DefaultLargeImage, DefaultSmallImage)
            If vImage IsNot Nothing Then e.Graphics.DrawImage(vImage, New Rectangle((Width - 32) \ 2, 2, 32, 32))
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(0, 36, Width, Height - 36), vCouleur, TextFormatFlags.HorizontalCenter Or TextFormatFlags.WordBreak)
        Else
            Dim vImage = If(DefaultSmallImage, DefaultLargeImage)
            If vImage IsNot Nothing Then e.Graphics.DrawImage(vImage, New Rectangle(3, (Height - 16) \ 2, 16, 16))
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(24, 0, Width - 24, Height), vCouleur, TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        End If
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e)
        If Enabled Then BackColor = Color.FromArgb(255, 231, 162)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        ResetBackColor()
    End Sub

    ' Un clic sur une entrée de menu ferme d'abord le menu
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        If Not Enabled Then Exit Sub
        ResetBackColor()
        fnFermerPopup(Me)
        MyBase.OnClick(e)
    End Sub

    Friend Shared Sub fnFermerPopup(ByVal vfnControle As Control)
        Dim vParent = vfnControle.Parent
        While vParent IsNot Nothing
            If TypeOf vParent.Tag Is ToolStripDropDown Then CType(vParent.Tag, ToolStripDropDown).Close()
            vParent = vParent.Parent
        End While
    End Sub

    Public Sub PerformClick()
        OnClick(EventArgs.Empty)
    End Sub
End Class

Public Class DropDown
    Inherits Button

    Public Property Popup As PopupMenu

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        If Enabled AndAlso Popup IsNot Nothing Then Popup.fnAfficher(Me, New Point(0, Height))
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.FillPolygon(If(Enabled, Brushes.Black, Brushes.Gray), New Point() {New Point(Width - 10, Height - 12), New Point(Width - 4, Height - 12), New Point(Width - 7, Height - 8)})
    End Sub
End Class

Public Class ToggleButton
    Inherits Button

    Private Shared ReadOnly vBascules As New List(Of ToggleButton)
    Private vEnfonce As Boolean

    Public Event PressedChanged As EventHandler
    Public Property RadioGroupName As String

    Public Sub New()
        vBascules.Add(Me)
    End Sub

    Public Property Pressed As Boolean
        Get
            Return vEnfonce
        End Get
        Set(ByVal value As Boolean)
            If vEnfonce = value Then Exit Property
            vEnfonce = value
            Invalidate()
            RaiseEvent PressedChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Protected Overrides Function fnEnfonce() As Boolean
        Return vEnfonce
    End Function

    ' Les autres bascules du même groupe sont relâchées avant que celle-ci change
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        If Not Enabled Then Exit Sub
        If Not String.IsNullOrEmpty(RadioGroupName) Then
            For Each vAutre In vBascules.ToArray()
                If vAutre IsNot Me AndAlso vAutre.RadioGroupName = RadioGroupName Then vAutre.Pressed = False
            Next
        End If
        Pressed = Not Pressed
        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        vBascules.Remove(Me)
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class Separator
    Inherits Control

    Public Property Id As String
    Public Property Orientation As SeparatorOrientation

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If Orientation = SeparatorOrientation.Horizontal Then
            e.Graphics.DrawLine(Pens.Silver, 2, Height \ 2, Width - 2, Height \ 2)
        Else
            e.Graphics.DrawLine(Pens.Silver, Width \ 2, 2, Width \ 2, Height - 2)
        End If
    End Sub
End Class
