Public Class fMain_sub

    ' Images gardées avant chaque modification, la dernière en haut
    Private vAnnulations As New Stack(Of Image)
    ' Sélection tracée à la souris, en pixels de l'image ; vide sans sélection
    Private vSelection As Rectangle
    Private vDepart As Point

    Private Sub fMain_sub_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fnEtatEdition(True)
    End Sub

    Private Sub fMain_sub_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        fnEtatEdition(False)
    End Sub

    ' Les entrées qui demandent une image et l'onglet Edition suivent la fenêtre d'image
    Private Sub fnEtatEdition(ByVal vfnActif As Boolean)
        For Each vMenu In New Elegant.Ui.Button() {fMain.Menu2, fMain.Menu3, fMain.Menu10, fMain.Menu11, fMain.Menu12, fMain.Menu4, fMain.Menu5, fMain.Menu6, fMain.Menu7}
            vMenu.Enabled = vfnActif
        Next
        fMain.RibbonTabPage2.Enabled = vfnActif
        fMain.Button15.Enabled = vfnActif And vAnnulations.Count > 0
        If Not vfnActif Then fMain.Ribbon1.CurrentTabPage = fMain.RibbonTabPage1
    End Sub

    Public Sub fnOuvrirImage(ByVal vfnFichier As String)
        ' Lue en mémoire pour ne pas verrouiller le fichier, et copiée en couleurs vraies pour
        ' pouvoir dessiner dessus
        Picture1.Image = New Bitmap(Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(vfnFichier))))
    End Sub

#Region "Sélection"
    Private Sub Picture1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture1.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        vDepart = e.Location
        vSelection = Rectangle.Empty
        Picture1.Invalidate()
    End Sub

    Private Sub Picture1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture1.MouseMove
        If e.Button <> MouseButtons.Left Or Picture1.Image Is Nothing Then Exit Sub
        Dim vRect = Rectangle.FromLTRB(Math.Min(vDepart.X, e.X), Math.Min(vDepart.Y, e.Y), Math.Max(vDepart.X, e.X), Math.Max(vDepart.Y, e.Y))
        vSelection = Rectangle.Intersect(vRect, New Rectangle(Point.Empty, Picture1.Image.Size))
        Picture1.Invalidate()
    End Sub

    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        If vSelection.IsEmpty Then Exit Sub
        ' Tirets noirs sur blanc, visibles sur toute image
        e.Graphics.DrawRectangle(Pens.White, vSelection)
        Using vStylo As New Pen(Color.Black) With {.DashStyle = Drawing2D.DashStyle.Dash}
            e.Graphics.DrawRectangle(vStylo, vSelection)
        End Using
    End Sub
#End Region

#Region "Annuler"
    ' Garde l'image avant qu'un outil la remplace : les outils dessinent toujours sur une copie,
    ' jamais sur l'image affichée, qui peut donc être gardée telle quelle
    Public Sub fnConserver()
        vAnnulations.Push(Picture1.Image)
        fMain.Button15.Enabled = True
    End Sub

    Public Sub fnAnnuler()
        If vAnnulations.Count = 0 Then Exit Sub
        Picture1.Image = vAnnulations.Pop()
        vSelection = Rectangle.Empty
        fMain.Button15.Enabled = vAnnulations.Count > 0
    End Sub
#End Region

#Region "Outils"
    Private Function fnCouleur() As Color
        Return Color.FromName(fMain.DropDown3.Tag)
    End Function

    Private Function fnTaille() As Integer
        Return CInt(fMain.DropDown4.Tag)
    End Function

    ' Garde l'image puis dessine sur une copie ; rien quand la zone est vide
    Private Sub fnModifier(ByVal vfnZone As Rectangle, ByVal vfnDessin As Action(Of Graphics))
        If vfnZone.IsEmpty Then Exit Sub
        fnConserver()
        Dim vImage As New Bitmap(Picture1.Image)
        Using G As Graphics = Graphics.FromImage(vImage)
            vfnDessin(G)
        End Using
        Picture1.Image = vImage
    End Sub

    ' Le type vient du ruban ; la zone d'image prend d'elle-même la taille de l'image tournée
    ' (AutoSize), vfnLargeur et vfnHauteur n'y changent rien. Le quart de tour est fait par
    ' RotateFlip, la symétrie horizontale des types 4 à 7 est dessinée à part : libgdiplus ignore
    ' les symétries de RotateFlip
    Public Sub fnPivoter(ByVal vfnType As RotateFlipType, ByVal vfnLargeur As Integer, ByVal vfnHauteur As Integer)
        fnConserver()
        Dim vImage As New Bitmap(Picture1.Image)
        vImage.RotateFlip(vfnType And 3)
        If vfnType >= 4 Then
            Dim vMiroir As New Bitmap(vImage.Width, vImage.Height)
            Using G As Graphics = Graphics.FromImage(vMiroir)
                G.ScaleTransform(-1, 1)
                G.DrawImage(vImage, -vImage.Width, 0, vImage.Width, vImage.Height)
            End Using
            vImage = vMiroir
        End If
        Picture1.Image = vImage
        vSelection = Rectangle.Empty
    End Sub

    Private Sub fnRecadrer(ByVal vfnZone As Rectangle)
        If vSelection.IsEmpty Then Exit Sub
        fnConserver()
        Dim vImage As New Bitmap(vfnZone.Width, vfnZone.Height)
        Using G As Graphics = Graphics.FromImage(vImage)
            G.DrawImage(Picture1.Image, New Rectangle(Point.Empty, vfnZone.Size), vfnZone, GraphicsUnit.Pixel)
        End Using
        Picture1.Image = vImage
        vSelection = Rectangle.Empty
    End Sub

    Public Sub fnRecadrerSelection()
        fnRecadrer(vSelection)
    End Sub

    ' Les colonnes de la sélection, sur toute la hauteur
    Public Sub fnRecadrerHorizontalement()
        fnRecadrer(New Rectangle(vSelection.X, 0, vSelection.Width, Picture1.Image.Height))
    End Sub

    ' Les lignes de la sélection, sur toute la largeur
    Public Sub fnRecadrerVerticalement()
        fnRecadrer(New Rectangle(0, vSelection.Y, Picture1.Image.Width, vSelection.Height))
    End Sub

    Public Sub fnSurligner()
        fnModifier(vSelection, Sub(G) G.FillRectangle(New SolidBrush(Color.FromArgb(128, fnCouleur())), vSelection))
    End Sub

    Public Sub fnRectangle()
        fnModifier(vSelection, Sub(G) G.DrawRectangle(New Pen(fnCouleur(), fnTaille()), vSelection))
    End Sub

    Public Sub fnEllipse()
        fnModifier(vSelection, Sub(G) G.DrawEllipse(New Pen(fnCouleur(), fnTaille()), vSelection))
    End Sub

    ' Assombrit tout sauf la sélection
    Public Sub fnSurbrillance()
        fnModifier(vSelection, Sub(G)
                                   Dim vZone As New Region(New Rectangle(Point.Empty, Picture1.Image.Size))
                                   vZone.Exclude(vSelection)
                                   G.FillRegion(New SolidBrush(Color.FromArgb(128, Color.Black)), vZone)
                               End Sub)
    End Sub

    ' Un cadre de la couleur et de la taille choisies, à l'intérieur du bord de l'image
    Public Sub fnBordure()
        Dim vTaille As Integer = fnTaille()
        Dim vImage As New Rectangle(Point.Empty, Picture1.Image.Size)
        fnModifier(vImage, Sub(G) G.DrawRectangle(New Pen(fnCouleur(), vTaille), vTaille / 2.0F, vTaille / 2.0F, vImage.Width - vTaille, vImage.Height - vTaille))
    End Sub

    Public Sub fnEffacer()
        fnModifier(vSelection, Sub(G) G.FillRectangle(Brushes.White, vSelection))
    End Sub
#End Region

#Region "Texte"
    Public Sub fnInsererTexte()
        If vSelection.IsEmpty Then Exit Sub
        fTexte.Show()
        fMain.RibbonGroup5.Enabled = True
    End Sub

    ' Le texte saisi, en haut à gauche de la sélection, dans la couleur choisie
    Public Sub fnInsererTexteValider()
        Dim vTexte As String = fTexte.TextBox1.Text
        Dim vPolice As Font = fTexte.TextBox1.Font
        fnModifier(vSelection, Sub(G) G.DrawString(vTexte, vPolice, New SolidBrush(fnCouleur()), vSelection.Location))
        fnInsererTexteAnnuler()
    End Sub

    Public Sub fnInsererTexteAnnuler()
        fTexte.Dispose()
        fMain.RibbonGroup5.Enabled = False
    End Sub
#End Region

End Class
