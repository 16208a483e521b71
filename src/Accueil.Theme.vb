Imports System.Data.OleDb

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Change_Theme sets this label's ForeColor after the control loop, so the field must already
    ''' refer to a created label when Change_Theme runs. A Nothing value would make that last step
    ''' throw NullReferenceException after the window, fields and grid had already been recoloured.
    ''' </summary>
    Friend WithEvents LabelJoursPret As System.Windows.Forms.Label

    ' =====================================================================================================================
    '
    ' MODIFICATION DU THEME CHOISI
    '
    ' =====================================================================================================================
    Public Sub Change_Theme(ByRef NumTheme As Integer, Optional ByRef CFond As String = "", Optional ByRef CTitre As String = "", Optional ByRef CFondChamp As String = "", Optional ByRef CTexteChamp As String = "", Optional ByRef CFondCellule1 As String = "", Optional ByRef CTexteCellule1 As String = "", Optional ByRef CFondCellule2 As String = "", Optional ByRef CTexteCellule2 As String = "", Optional ByRef CGrille As String = "")

        ' The Select gathers colours in these locals and they are applied together after it; only
        ' the window background is set inside each case. Ct is the label and check box text, Cfc
        ' and Ctc the input field background and text, Cf1/Ct1 and Cf2/Ct2 the normal and
        ' alternating grid rows, Cg the grid lines. The parameters are declared ByRef but are only
        ' read here, so the caller's strings are left unchanged.
        Dim Ct As Color
        ' Each If below sets exactly one of these in either branch, so after any of cases 0 to 8
        ' every local holds either the theme default or the saved colour, never a mix within one
        ' value.
        Dim Cfc As Color
        Dim Ctc As Color

        ' Only MonnaieDataGridView reads these four. The control loop handles Label, CheckBox,
        ' ComboBox and TextBox alone, so any other DataGridView on the form keeps its own row
        ' colours.
        Dim Cf1 As Color
        Dim Ct1 As Color
        Dim Cf2 As Color
        Dim Ct2 As Color

        ' Cg ends up only as MonnaieDataGridView.GridColor, the colour of the lines drawn between
        ' cells.
        Dim Cg As Color
        ' Cjp (loan label text) and Csta (status bar background) come from the theme alone; no
        ' parameter or switch overrides them.
        Dim Cjp As Color
        ' Csta goes to StatusStrip1 alone. In themes 1, 3, 4 and 6 it equals that theme's default
        ' window colour, so the bar blends with an uncustomised background but not with a saved
        ' CFond.
        Dim Csta As Color

        ' Themes 0 to 8 are handled. Any other number runs no case: the window keeps its current
        ' background and every local below stays Color.Empty, which is still assigned to the
        ' labels, fields, grid, loan label and status bar after the Select.
        Select Case NumTheme

            ' Every case repeats the same pattern with the same switch index per colour, so a new
            ' theme must test all nine parameters against CHECK_COULEUR 1 to 9 and also set Cjp
            ' and Csta, or those stay Color.Empty.
            Case 0

                ' VB's Or evaluates both sides, so CHECK_COULEUR(1) is read even when CFond is
                ' empty. The array must therefore exist and reach index 9 before any call, or the
                ' first test of whichever case runs throws.
                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    ' Example for theme 0: with CFond "-16777216" and CHECK_COULEUR(1) True, the
                    ' form turns opaque black (&HFF000000). With the same string but
                    ' CHECK_COULEUR(1) False, or with CFond empty, it falls back to DimGray. A
                    ' saved colour is used only when its string is non-empty and its switch is
                    ' True.
                    Me.BackColor = System.Drawing.Color.DimGray
                Else
                    ' The saved string is read as one packed signed 32-bit ARGB value, the form
                    ' Color.ToArgb gives, with alpha in the top byte. For example "-65536" is
                    ' &HFFFF0000, opaque red, while "255" has alpha 0 and comes out as a fully
                    ' transparent blue. A non-numeric string makes CInt throw
                    ' InvalidCastException, and one outside the Integer range throws
                    ' OverflowException.
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                ' Nothing here is rolled back. If a later CInt in the same case throws, the window
                ' background set just above stays changed, while labels, fields, grid and status
                ' bar keep their previous colours, because those are applied only after the
                ' Select.
                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    Ct = System.Drawing.Color.White
                Else
                    ' Ct is not limited to one title label. The saved CTitre colour reaches every
                    ' Label and CheckBox directly on the form through the loop below.
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If

                ' CFondChamp and CTexteChamp become the BackColor and ForeColor of text boxes and
                ' combo boxes. In theme 0 the defaults are SaddleBrown text on a White field.
                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.White
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    Ctc = System.Drawing.Color.SaddleBrown
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                ' CFondCellule1 and CTexteCellule1 style the first, third, fifth and following
                ' rows. They have no effect on the other rows, which take CFondCellule2 and
                ' CTexteCellule2 instead.
                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    Cf1 = System.Drawing.Color.White
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    Ct1 = System.Drawing.Color.Maroon
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    ' Theme 0 stripes White rows with Silver ones. If the user saves the same
                    ' colour for CFondCellule1 and CFondCellule2, the striping disappears, because
                    ' both row styles then carry one BackColor.
                    Cf2 = System.Drawing.Color.Silver
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.Black
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                ' CGrille is the ninth and last switchable colour. The two assignments after it
                ' use no parameter, which is why a user cannot change the loan label or status bar
                ' colours.
                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.DarkGray
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                ' Theme 0 is the only case whose loan colour is LightPink. Cases 1, 2, 3, 4, 6 and
                ' 7 use BlueViolet, case 5 uses LemonChiffon, and case 8 uses the RGB colour (91,
                ' 52, 0).
                Cjp = System.Drawing.Color.LightPink
                Csta = System.Drawing.Color.LightGray

            ' Theme 1 pairs Blue titles with a Khaki window. Its only RGB-built defaults are the
            ' two first-row colours, and it keeps the White field background of theme 0.
            Case 1

                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    Me.BackColor = System.Drawing.Color.Khaki
                Else
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    Ct = System.Drawing.Color.Blue
                Else
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If


                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.White
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    Ctc = System.Drawing.Color.Black
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    ' FromArgb with three components always gives an opaque colour (alpha 255),
                    ' unlike the single-integer form used for saved colours, where alpha comes
                    ' from the value itself.
                    Cf1 = System.Drawing.Color.FromArgb(252, 253, 244)
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    ' The packed form of this default is &HFF2F1706, which CInt reads back as
                    ' -13691130. Passing CTexteCellule1 = "-13691130" with its switch on therefore
                    ' gives exactly this default colour.
                    Ct1 = System.Drawing.Color.FromArgb(47, 23, 6)
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    Cf2 = System.Drawing.Color.LightGray
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.Black
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.Tan
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                ' Khaki here matches the default window colour set at the top of this case. A
                ' saved CFond changes the window but leaves the bar Khaki.
                Cjp = System.Drawing.Color.BlueViolet
                Csta = System.Drawing.Color.Khaki


            ' Theme 2 gives DarkGreen by default to both field text and grid lines. The two stay
            ' independent because CTexteChamp and CGrille are tested separately.
            Case 2

                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    Me.BackColor = System.Drawing.Color.FromArgb(247, 251, 200)
                Else
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    ' (0, 47, 0) is a very dark green with alpha 255. As the title colour, it goes
                    ' to every direct Label and CheckBox.
                    Ct = System.Drawing.Color.FromArgb(0, 47, 0)
                Else
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If


                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.White
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    Ctc = System.Drawing.Color.DarkGreen
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    Cf1 = System.Drawing.Color.White
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    Ct1 = System.Drawing.Color.DarkOliveGreen
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    Cf2 = System.Drawing.Color.FromArgb(197, 214, 177)
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.Black
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.DarkGreen
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                Cjp = System.Drawing.Color.BlueViolet
                Csta = System.Drawing.Color.LightGoldenrodYellow

            ' Theme 3 uses LemonChiffon for both the field background and the alternating rows,
            ' and Blue for both field text and alternating row text. By default, alternating rows
            ' therefore look like the input fields.
            Case 3

                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    Me.BackColor = System.Drawing.Color.White
                Else
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    ' Maroon serves here as both the title colour and the first-row text colour,
                    ' through the separate parameters CTitre and CTexteCellule1.
                    Ct = System.Drawing.Color.Maroon
                Else
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If


                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.LemonChiffon
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    Ctc = System.Drawing.Color.Blue
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    Cf1 = System.Drawing.Color.PeachPuff
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    Ct1 = System.Drawing.Color.Maroon
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    Cf2 = System.Drawing.Color.LemonChiffon
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.Blue
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.Gray
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                Cjp = System.Drawing.Color.BlueViolet
                Csta = System.Drawing.Color.White


            ' Theme 4 likewise shares (233, 234, 221) between the field background and the
            ' alternating rows. It keeps White for both the window and the status bar.
            Case 4

                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    Me.BackColor = System.Drawing.Color.White
                Else
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    Ct = System.Drawing.Color.Blue
                Else
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If


                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.FromArgb(233, 234, 221)
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    Ctc = System.Drawing.Color.DarkRed
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    Cf1 = System.Drawing.Color.FromArgb(226, 221, 209)
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    Ct1 = System.Drawing.Color.Maroon
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    Cf2 = System.Drawing.Color.FromArgb(233, 234, 221)
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.Brown
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.DarkGray
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                Cjp = System.Drawing.Color.BlueViolet
                Csta = System.Drawing.Color.White

            ' Theme 5, like theme 0, puts white titles on a dark grey window, here (54, 54, 54).
            ' It is also the only case whose loan colour is LemonChiffon.
            Case 5

                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    Me.BackColor = System.Drawing.Color.FromArgb(54, 54, 54)
                Else
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    Ct = System.Drawing.Color.White
                Else
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If

                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.White
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    ' The same (0, 0, 128) default is reused below for alternating row text.
                    ' Changing one default without the other breaks that match, though the two
                    ' stay separate user parameters.
                    Ctc = System.Drawing.Color.FromArgb(0, 0, 128)
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    Cf1 = System.Drawing.Color.FromArgb(221, 221, 221)
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    Ct1 = System.Drawing.Color.Black
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    Cf2 = System.Drawing.Color.White
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.FromArgb(0, 0, 128)
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.FromArgb(192, 192, 192)
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                Cjp = System.Drawing.Color.LemonChiffon
                Csta = System.Drawing.Color.LightGray


            ' Theme 6 repeats all five grid defaults of theme 0 (White and Silver rows, Maroon and
            ' Black text, DarkGray lines), but on a FloralWhite window.
            Case 6

                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    Me.BackColor = System.Drawing.Color.FloralWhite
                Else
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    Ct = System.Drawing.Color.Maroon
                Else
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If

                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.White
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    Ctc = System.Drawing.Color.FromArgb(64, 0, 0)
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    Cf1 = System.Drawing.Color.White
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    Ct1 = System.Drawing.Color.Maroon
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    Cf2 = System.Drawing.Color.Silver
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.Black
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.DarkGray
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                Cjp = System.Drawing.Color.BlueViolet
                Csta = System.Drawing.Color.FloralWhite

            ' Theme 7 uses MediumBlue for field text and for both row text colours, so three
            ' separate parameters share one default.
            Case 7

                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    ' (202, 221, 253) is a pale blue window default. Its status bar is White
                    ' rather than this colour.
                    Me.BackColor = System.Drawing.Color.FromArgb(202, 221, 253)
                Else
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    Ct = System.Drawing.Color.Navy
                Else
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If

                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.White
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    Ctc = System.Drawing.Color.MediumBlue
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    Cf1 = System.Drawing.Color.White
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    Ct1 = System.Drawing.Color.MediumBlue
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    Cf2 = System.Drawing.Color.FromArgb(176, 218, 249)
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.MediumBlue
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.CornflowerBlue
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                Cjp = System.Drawing.Color.BlueViolet
                Csta = System.Drawing.Color.White

            ' In theme 8, LightGray is the default for both alternating rows and grid lines, so
            ' the lines match the background of those rows. A saved CGrille changes only the
            ' lines.
            Case 8

                If CFond = "" Or Not CHECK_COULEUR(1) Then
                    Me.BackColor = System.Drawing.Color.FromArgb(128, 227, 117)
                Else
                    Me.BackColor = System.Drawing.Color.FromArgb(CInt(CFond))
                End If

                If CTitre = "" Or Not CHECK_COULEUR(2) Then
                    Ct = System.Drawing.Color.Black
                Else
                    Ct = System.Drawing.Color.FromArgb(CInt(CTitre))
                End If

                If CFondChamp = "" Or Not CHECK_COULEUR(3) Then
                    Cfc = System.Drawing.Color.White
                Else
                    Cfc = System.Drawing.Color.FromArgb(CInt(CFondChamp))
                End If

                If CTexteChamp = "" Or Not CHECK_COULEUR(4) Then
                    Ctc = System.Drawing.Color.Black
                Else
                    Ctc = System.Drawing.Color.FromArgb(CInt(CTexteChamp))
                End If

                If CFondCellule1 = "" Or Not CHECK_COULEUR(5) Then
                    Cf1 = System.Drawing.Color.White
                Else
                    Cf1 = System.Drawing.Color.FromArgb(CInt(CFondCellule1))
                End If

                If CTexteCellule1 = "" Or Not CHECK_COULEUR(6) Then
                    Ct1 = System.Drawing.Color.FromArgb(18, 63, 21)
                Else
                    Ct1 = System.Drawing.Color.FromArgb(CInt(CTexteCellule1))
                End If

                If CFondCellule2 = "" Or Not CHECK_COULEUR(7) Then
                    Cf2 = System.Drawing.Color.LightGray
                Else
                    Cf2 = System.Drawing.Color.FromArgb(CInt(CFondCellule2))
                End If

                If CTexteCellule2 = "" Or Not CHECK_COULEUR(8) Then
                    Ct2 = System.Drawing.Color.Black
                Else
                    Ct2 = System.Drawing.Color.FromArgb(CInt(CTexteCellule2))
                End If

                If CGrille = "" Or Not CHECK_COULEUR(9) Then
                    Cg = System.Drawing.Color.LightGray
                Else
                    Cg = System.Drawing.Color.FromArgb(CInt(CGrille))
                End If

                ' This is the only loan colour built from RGB components instead of a named
                ' colour. Like every Cjp, it ignores all parameters.
                Cjp = System.Drawing.Color.FromArgb(91, 52, 0)
                Csta = System.Drawing.Color.White

        End Select

        'Pour Tous les textes et Labels

        For Each ctl As Control In Me.Controls

            ' Me.Controls holds only the form's direct children, so labels, fields and check boxes
            ' inside a panel, group box or tab page keep their own colours.
            If TypeOf ctl Is Label Or TypeOf ctl Is CheckBox Then
                ' With Or, both TypeOf tests run for every control. LinkLabel derives from Label
                ' and is included, while RadioButton derives from ButtonBase, not CheckBox, so
                ' radio buttons keep their colour. When NumTheme is outside 0 to 8, Ct is
                ' Color.Empty, and an empty ForeColor makes a control show its parent's colour
                ' again.
                ctl.ForeColor = Ct
            End If


            ' Combo boxes and text boxes take both field colours, whereas labels and check boxes
            ' above only get the text colour, so their backgrounds are left as they were.
            If TypeOf ctl Is ComboBox Or TypeOf ctl Is TextBox Then
                ' TypeOf ... Is TextBox matches TextBox and its subclasses only. A RichTextBox or
                ' MaskedTextBox derives from TextBoxBase instead and is not recoloured.
                ctl.ForeColor = Ctc
                ctl.BackColor = Cfc
            End If

        Next

        ' These fixed colours must stay after the loop. LabelAfficherTout is a Label and, if it
        ' sits directly on the form, the loop has just given it the title colour. It ignores both
        ' theme and user colours.
        Me.LabelAfficherTout.ForeColor = Color.DarkGreen
        ' The WhiteSmoke background is set explicitly because the loop never changes any label's
        ' BackColor.
        Me.LabelAfficherTout.BackColor = Color.WhiteSmoke

        ' RowsDefaultCellStyle covers every row and AlternatingRowsDefaultCellStyle overrides it
        ' on odd-indexed rows (the second, fourth, and so on), which gives the two-colour
        ' striping.
        Me.MonnaieDataGridView.RowsDefaultCellStyle.BackColor = Cf1
        ' These are grid-wide defaults. A cell's own Style or a row's DefaultCellStyle still takes
        ' precedence over them and keeps its own colours.
        Me.MonnaieDataGridView.RowsDefaultCellStyle.ForeColor = Ct1
        Me.MonnaieDataGridView.AlternatingRowsDefaultCellStyle.BackColor = Cf2
        Me.MonnaieDataGridView.AlternatingRowsDefaultCellStyle.ForeColor = Ct2
        ' Both row styles are written before GridColor, so all five grid colours come from the
        ' same pass through the Select.
        Me.MonnaieDataGridView.GridColor = Cg
        ' This is set after the loop for the same reason, so the loan colour wins over the title
        ' colour the loop gave this label when it sits directly on the form.
        Me.LabelJoursPret.ForeColor = Cjp

        ' Csta is the only theme colour that reaches StatusStrip1. Its text colour is not changed
        ' here.
        Me.StatusStrip1.BackColor = Csta

    End Sub

End Class
