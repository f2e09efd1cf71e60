''' <summary>
''' Drives the main window's editing buttons on a white image with a black 10-pixel square in its
''' top-left corner, then checks the displayed image's size and pixels. Each test runs on the single
''' window thread through fnUI, starts from fnPrincipale's fresh test Config.ini, loads the image
''' with fnImage and selects with fnSelection's simulated drag. The black square is the landmark
''' that shows where a rotation, flip, crop or erase moved content.
''' </summary>
Public Class EditionTests

    ' Couleurs lues sur l'image
    Private Shared ReadOnly vBlanc As Color = Color.FromArgb(255, 255, 255)
    ''' <summary>
    ''' Built with FromArgb so they equal what GetPixel returns; a named colour such as Color.Red
    ''' compares unequal, since Color equality also checks whether it is named.
    ''' </summary>
    Private Shared ReadOnly vRouge As Color = Color.FromArgb(255, 0, 0)

    <Fact>
    Public Sub AnnulerRevientPasAPas()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 60)
                 ' Button15 acts as undo below and starts disabled because a freshly loaded image
                 ' has no history.
                 Assert.False(vFenetre.Button15.Enabled)
                 fnSelection(0, 0, 40, 30)
                 vFenetre.Button35.PerformClick()
                 Assert.Equal(Color.FromArgb(255, 255, 255), fnPixel(5, 5))
                 vFenetre.Button22.PerformClick()
                 Assert.True(vFenetre.Button15.Enabled)
                 ' Undo runs in reverse: the first click removes only the rotation, restoring
                 ' 100×60 while the erase stays undoable.
                 vFenetre.Button15.PerformClick()
                 Assert.Equal(New Size(100, 60), fnPixelTaille())
                 Assert.True(vFenetre.Button15.Enabled)
                 ' The second click brings the black square back and empties the history,
                 ' disabling the button.
                 vFenetre.Button15.PerformClick()
                 Assert.Equal(Color.FromArgb(0, 0, 0), fnPixel(5, 5))
                 Assert.False(vFenetre.Button15.Enabled)
             End Sub)
    End Sub

    Private Shared Function fnPixelTaille() As Size
        Return Programme.Forms.fMain_sub.Picture1.Image.Size
    End Function

    <Fact>
    Public Sub PivoterEtRetourner()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 60)
                 ' The 100×60 image becomes 60×100 and the square moves to the bottom-left corner,
                 ' read at (5, 95).
                 vFenetre.Button22.PerformClick()
                 Assert.Equal(New Size(60, 100), fnPixelTaille())
                 Assert.Equal(Color.FromArgb(0, 0, 0), fnPixel(5, 95))
                 vFenetre.Button23.PerformClick()
                 ' Two clicks carry the square from the bottom-left to the top-right corner, (55,
                 ' 5) in a 60-wide image.
                 vFenetre.Button23.PerformClick()
                 Assert.Equal(Color.FromArgb(0, 0, 0), fnPixel(55, 5))
                 fnImage(100, 60)
                 ' Button24 mirrors left to right, moving the square to (95, 5); Button25 then
                 ' mirrors top to bottom, to (95, 55), and neither changes the size.
                 vFenetre.Button24.PerformClick()
                 Assert.Equal(Color.FromArgb(0, 0, 0), fnPixel(95, 5))
                 vFenetre.Button25.PerformClick()
                 Assert.Equal(Color.FromArgb(0, 0, 0), fnPixel(95, 55))
                 Assert.Equal(New Size(100, 60), fnPixelTaille())
             End Sub)
    End Sub

    <Fact>
    Public Sub RecadrerLaSelectionSesColonnesOuSesLignes()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 60)
                 ' Each case pairs a button with the size expected from the selection (5, 5)-(45,
                 ' 35): the 40×30 rectangle, its columns at full height, or its rows at full
                 ' width.
                 For Each vCas In {Tuple.Create(vFenetre.Button26, New Size(40, 30)), Tuple.Create(vFenetre.Button27, New Size(40, 60)), Tuple.Create(vFenetre.Button28, New Size(100, 30))}
                     fnSelection(5, 5, 45, 35)
                     vCas.Item1.PerformClick()
                     Assert.Equal(vCas.Item2, fnPixelTaille())
                     ' The kept area starts at (5, 5), inside the black square, so the new origin
                     ' is black in every case.
                     Assert.Equal(Color.FromArgb(0, 0, 0), fnPixel(0, 0))
                     vFenetre.Button15.PerformClick()
                 Next
                 ' Sans sélection, rien ne change
                 vFenetre.Button26.PerformClick()
                 Assert.Equal(New Size(100, 60), fnPixelTaille())
             End Sub)
    End Sub

    <Fact>
    Public Sub RedimensionnerALaTailleSaisie()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 60)
                 Dim vLue As Decimal = 0
                 ' Armed before the click because the dialog is modal and PerformClick returns
                 ' only once it closes; the handler reads the prefilled width, enters 40×25 and
                 ' validates.
                 fnQuandVisible("fDimensionner", Sub(f)
                                                     Dim vDialogue As fDimensionner = f
                                                     vLue = vDialogue.NumericLargeur.Value
                                                     vDialogue.NumericLargeur.Value = 40
                                                     vDialogue.NumericHauteur.Value = 25
                                                     vDialogue.Button1.PerformClick()
                                                 End Sub)
                 vFenetre.Button16.PerformClick()
                 Assert.Equal(100, vLue)
                 Assert.Equal(New Size(40, 25), fnPixelTaille())
                 vFenetre.Button15.PerformClick()
                 Assert.Equal(New Size(100, 60), fnPixelTaille())
             End Sub)
    End Sub

    <Fact>
    Public Sub LaCouleurEtLaTailleChoisiesDansLesMenus()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 vFenetre.Button39.PerformClick()
                 Assert.Equal("Red", vFenetre.DropDown3.Tag)
                 vFenetre.ToggleButton6.PerformClick()
                 Assert.Equal("6", vFenetre.DropDown4.Tag)
                 vFenetre.ToggleButton2.PerformClick()
                 Assert.Equal("2", vFenetre.DropDown4.Tag)
                 ' The size buttons are exclusive: pressing 2 releases 6 and 3.
                 Assert.False(vFenetre.ToggleButton6.Pressed Or vFenetre.ToggleButton3.Pressed)
                 vFenetre.Button42.PerformClick()
                 ' Pressed last because the main window is shared between tests, which expect the
                 ' size-3 setting.
                 vFenetre.ToggleButton3.PerformClick()
             End Sub)
    End Sub

    ' Une image neuve, la sélection (20, 10)-(60, 40), l'outil en rouge taille 3
    Private Shared Sub fnOutil(ByVal vfnFenetre As fMain, ByVal vfnOutil As Elegant.Ui.Button)
        fnImage(100, 60)
        fnSelection(20, 10, 60, 40)
        vfnFenetre.Button39.PerformClick()
        vfnOutil.PerformClick()
    End Sub

    <Fact>
    Public Sub LesOutilsDessinentDansLaSelection()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 vFenetre.ToggleButton3.PerformClick()
                 fnOutil(vFenetre, vFenetre.Button18)
                 ' Button18 draws only an outline: the left edge at x = 20 is red while the centre
                 ' and a point left of the selection stay white.
                 Assert.Equal({vRouge, vBlanc, vBlanc}, {fnPixel(20, 25), fnPixel(40, 25), fnPixel(10, 25)})
                 fnOutil(vFenetre, vFenetre.Button19)
                 ' The top middle is red but (22, 12), just inside the corner, stays white, so
                 ' this shape touches the edges without reaching the corners.
                 Assert.Equal({vRouge, vBlanc, vBlanc}, {fnPixel(40, 10), fnPixel(22, 12), fnPixel(40, 25)})
                 fnOutil(vFenetre, vFenetre.Button17)
                 Assert.Equal({Color.FromArgb(255, 127, 127), vBlanc}, {fnPixel(40, 25), fnPixel(70, 25)})
                 fnOutil(vFenetre, vFenetre.Button20)
                 Assert.Equal({vBlanc, Color.FromArgb(127, 127, 127)}, {fnPixel(40, 25), fnPixel(70, 25)})
                 fnOutil(vFenetre, vFenetre.Button18)
                 ' Erasing whitens the selection but not (5, 5), which lies outside it.
                 vFenetre.Button35.PerformClick()
                 Assert.Equal({vBlanc, Color.FromArgb(0, 0, 0)}, {fnPixel(20, 25), fnPixel(5, 5)})
                 fnOutil(vFenetre, vFenetre.Button44)
                 ' Button44 ignores the selection and frames the whole image: (2, 30) and (99, 59)
                 ' turn red while (4, 30) stays white.
                 Assert.Equal({vRouge, vRouge, vBlanc}, {fnPixel(2, 30), fnPixel(99, 59), fnPixel(4, 30)})
                 vFenetre.Button42.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub InsererUnTexteValideOuAnnule()
        fnUI(Sub()
                 Dim vFenetre = fnPrincipale()
                 fnImage(100, 60)
                 fnSelection(20, 10, 90, 50)
                 vFenetre.Button21.PerformClick()
                 Assert.True(Programme.Forms.fTexte.Visible And vFenetre.RibbonGroup5.Enabled)
                 Programme.Forms.fTexte.TextBox1.Text = "Snap"
                 vFenetre.Button14.PerformClick()
                 Assert.False(vFenetre.RibbonGroup5.Enabled)
                 ' Counts non-white pixels over x 20 to 89 and y 10 to 49, the selected rectangle,
                 ' reading the image afresh on each call.
                 Dim fnEcrits = Function() Enumerable.Range(20, 70).Sum(Function(x) Enumerable.Range(10, 40).Count(Function(y) fnPixel(x, y) <> vBlanc))
                 Dim vEcrits = fnEcrits()
                 Assert.True(vEcrits > 20)
                 vFenetre.Button21.PerformClick()
                 Programme.Forms.fTexte.TextBox1.Text = "Express"
                 ' Cancelling the reopened text form must disable the group again and leave that
                 ' count unchanged.
                 vFenetre.Button29.PerformClick()
                 Assert.False(vFenetre.RibbonGroup5.Enabled)
                 Assert.Equal(vEcrits, fnEcrits())
             End Sub)
    End Sub

End Class
