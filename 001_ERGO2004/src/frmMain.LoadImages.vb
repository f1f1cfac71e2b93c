Imports RTBExVB

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the four chart pages for one language through a fixed run of AddText and AddImages
    ''' calls. The page number is the first AddText argument and the fourth AddImages argument, and
    ''' every position and size is a literal. Each branch first builds its two warning strings, then
    ''' places them on pages 3 and 4 after those pages' titles and pictures. Pages 1 and 2 load
    ''' their placard pictures from the english folder in every branch, while most rail car and
    ''' trailer pictures come from the language's own folder. The last AddImages argument is the
    ''' guide number that also appears in the file name, or -99 where the file name holds none.
    ''' </summary>
    Private Sub loadImages(ByVal m_language As String)
        ' Built piece by piece inside each Case and read only within that same Case, so it is
        ' always set before use; the finished text goes on page 3 below the rail car pictures.
        Dim emergency As String
        ' Follows the same pattern as emergency, but the finished text goes on page 4 below the
        ' trailer silhouettes.
        Dim trailer As String


        ' There is no Case Else, so a value that matches none of the three keys, or Nothing, adds
        ' nothing to any page and raises no error; a new language needs its own complete Case
        ' block.
        Select Case m_language
            ' Every branch repeats the whole page layout literally, so a change to a position,
            ' size or guide number has to be made in all three branches to keep the languages
            ' alike.
            Case "english"

                ' The &= pieces are joined with nothing in between, so every fragment that
                ' continues a sentence must end with its own trailing space, or two words run
                ' together.
                emergency = "CAUTION: Emergency response personnel must be aware that rail tank cars vary widely in "
                emergency &= "construction, fittings and purpose. Tank cars could transport products that may be solids, liquids "
                emergency &= "or gases. The products may be under pressure. It is essential that products be identified by "
                emergency &= "consulting shipping documents or train consist or contacting dispatch centers before emergency "
                ' ControlChars.NewLine is a carriage return plus line feed, so appending it twice
                ' ends the paragraph and leaves one empty line before the next.
                emergency &= "response is initiated." & ControlChars.NewLine & ControlChars.NewLine
                emergency &= "The information stenciled on the sides or ends of tank cars, as illustrated above, may be used to "
                emergency &= "identify the product utilizing:" & ControlChars.NewLine & ControlChars.NewLine
                ' A single NewLine here keeps items a. and b. on consecutive lines with no blank
                ' line between them.
                emergency &= "a.    the commodity name shown; or" & ControlChars.NewLine
                emergency &= "b.    the other information shown, especially reporting marks and car number which, " & ControlChars.NewLine
                ' The six leading spaces match the width of the "b." marker plus its four spaces,
                ' so the wrapped part of item b lines up under the item's text; this piece has no
                ' newline because it ends the string.
                emergency &= "      when supplied to a dispatch center, will facilitate the identification of the product."
                ' Unlike emergency, this string has no explicit line breaks; it stays one
                ' paragraph, and any line breaking is left to AddText.
                trailer = "CAUTION: This chart depicts only the most general shapes of road trailers. Emergency "
                trailer &= "response personnel must be aware that there are many variations of road trailers, not illustrated "
                trailer &= "above, that are used for shipping chemical products. The suggested guides are for the most "
                trailer &= "hazardous products that may be transported in these trailer types."

                ' Every language puts the title at y 0 and two subtitle lines at y 15 and y 30;
                ' the last subtitle, passed 20 as its height, ends at y 50, and the first pictures
                ' start at y 55.
                AddText(1, "TABLE OF PLACARDS AND INITIAL RESPONSE GUIDE TO USE ON-SCENE", 475, 20, 0, 0, True, 9, True)
                ' The title and subtitles differ only in the arguments passed: the title uses
                ' True, 9, True, while the subtitle lines use False, 7, False and start 20 units
                ' in from the left.
                AddText(1, "USE THIS TABLE ONLY IF MATERIALS CANNOT BE SPECIFICALLY IDENTIFIED BY", 475, 20, 20, 15, False, 7, False)
                AddText(1, "USING THE SHIPPING DOCUMENT, NUMBERED PLACARD, OR ORANGE PANEL NUMBER", 475, 20, 20, 30, False, 7, False)

                ' Image.FromFile resolves this relative path against the process's current
                ' directory, which need not be the executable's folder, and throws
                ' FileNotFoundException if the file is missing. Nothing here catches that, so the
                ' calls before it have already run and the rest do not. The loaded Image keeps its
                ' file open until it is disposed.
                AddImages(System.Drawing.Image.FromFile("english/111.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 10, 55, 111)
                ' The two Size arguments keep nearly the same width-to-height ratio: 335 by 239
                ' scaled to a height of 100 gives 335 × 100 / 239 ≈ 140, hence 140 by 100. Keep
                ' this ratio when swapping in a picture of a different size.
                AddImages(System.Drawing.Image.FromFile("english/112b.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 305, 55, 112)
                ' Three pictures on this page pass guide 112, so a guide number can repeat on a
                ' page; each call is a separate placement.
                AddImages(System.Drawing.Image.FromFile("english/112a.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 10, 160, 112)
                ' Placed at y 130, between rows, it spans y 130 to 230. That overlaps the bands of
                ' both the top row (55 to 155) and the second row (160 to 260), while its x range
                ' of 165 to 305 sits between the left and right columns.
                AddImages(System.Drawing.Image.FromFile("english/114.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 165, 130, 114)
                AddImages(System.Drawing.Image.FromFile("english/112c.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 325, 160, 112)
                AddImages(System.Drawing.Image.FromFile("english/118.jpg"), New System.Drawing.Size(322, 239), New System.Drawing.Size(135, 100), 1, 10, 265, 118)
                ' 121 is also staggered, at y 235 between the second and third rows. Its x range
                ' of 150 to 285 falls between the left picture ending at 145 (10 + 135) and the
                ' right one starting at 305.
                AddImages(System.Drawing.Image.FromFile("english/121.jpg"), New System.Drawing.Size(323, 239), New System.Drawing.Size(135, 100), 1, 150, 235, 121)
                AddImages(System.Drawing.Image.FromFile("english/123.jpg"), New System.Drawing.Size(335, 233), New System.Drawing.Size(144, 100), 1, 305, 265, 123)
                AddImages(System.Drawing.Image.FromFile("english/122.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 10, 375, 122)
                ' This upright picture is 146 by 240; scaled to a height of 100, its width is 146
                ' × 100 / 240 ≈ 61, so it covers x 125 to 186.
                AddImages(System.Drawing.Image.FromFile("english/125.jpg"), New System.Drawing.Size(146, 240), New System.Drawing.Size(61, 100), 1, 125, 375, 125)
                ' The 127 picture is taller than the 100-unit row: at 136 high from y 375, it
                ' reaches y 511, the lowest point on page 1.
                AddImages(System.Drawing.Image.FromFile("english/127.jpg"), New System.Drawing.Size(329, 332), New System.Drawing.Size(135, 136), 1, 185, 375, 127)
                AddImages(System.Drawing.Image.FromFile("english/128.jpg"), New System.Drawing.Size(146, 239), New System.Drawing.Size(61, 100), 1, 325, 375, 128)

                ' Page 2 repeats page 1's three header lines with identical text and arguments, so
                ' both placard pages carry the same title.
                AddText(2, "TABLE OF PLACARDS AND INITIAL RESPONSE GUIDE TO USE ON-SCENE", 475, 20, 0, 0, True, 9, True)
                AddText(2, "USE THIS TABLE ONLY IF MATERIALS CANNOT BE SPECIFICALLY IDENTIFIED BY", 475, 20, 20, 15, False, 7, False)
                AddText(2, "USING THE SHIPPING DOCUMENT, NUMBERED PLACARD, OR ORANGE PANEL NUMBER", 475, 20, 20, 30, False, 7, False)

                'row 1
                AddImages(System.Drawing.Image.FromFile("english/134.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 10, 55, 134)
                ' It starts at y 50 rather than 55 like its row partner, so the right column sits
                ' five units higher.
                AddImages(System.Drawing.Image.FromFile("english/136.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 305, 50, 136)
                'row 2
                AddImages(System.Drawing.Image.FromFile("english/139.jpg"), New System.Drawing.Size(334, 239), New System.Drawing.Size(140, 100), 2, 10, 160, 139)
                ' 143 is staggered like 114 on page 1, covering y 100 to 200 and x 165 to 265.
                ' That places it between the left column ending at 150 and the right column
                ' starting at 305.
                AddImages(System.Drawing.Image.FromFile("english/143.jpg"), New System.Drawing.Size(238, 239), New System.Drawing.Size(100, 100), 2, 165, 100, 143)
                AddImages(System.Drawing.Image.FromFile("english/148.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 305, 155, 148)
                'row 3
                AddImages(System.Drawing.Image.FromFile("english/153a.jpg"), New System.Drawing.Size(329, 326), New System.Drawing.Size(135, 134), 2, 10, 265, 153)
                ' 153b shares guide 153 with the 153a picture to its left and is raised to y 210,
                ' so it spans y 210 to 310, while 153a spans 265 to 399.
                AddImages(System.Drawing.Image.FromFile("english/153b.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 180, 210, 153)
                ' At x 335 with a width of 135, 158 extends to x 470, just inside the 475 passed
                ' to this page's text lines.
                AddImages(System.Drawing.Image.FromFile("english/158.jpg"), New System.Drawing.Size(329, 328), New System.Drawing.Size(135, 134), 2, 335, 225, 158)
                'row 4
                AddImages(System.Drawing.Image.FromFile("english/163.jpg"), New System.Drawing.Size(329, 328), New System.Drawing.Size(125, 125), 2, 200, 307, 163)
                ' 171 at y 360 with a height of 100 ends at y 460, where the two smaller
                ' bottom-row pictures at x 225 and x 350 begin.
                AddImages(System.Drawing.Image.FromFile("english/171.jpg"), New System.Drawing.Size(240, 239), New System.Drawing.Size(100, 100), 2, 325, 360, 171)

                ' The four bottom-strip pictures have no guide number in their file names, so -99
                ' goes in the guide number position; they are scaled to 75 or 54 high, smaller
                ' than the placards.
                AddImages(System.Drawing.Image.FromFile("english/fumigate.jpg"), New System.Drawing.Size(320, 239), New System.Drawing.Size(100, 75), 2, 10, 435, -99)
                AddImages(System.Drawing.Image.FromFile("english/fumigateb.jpg"), New System.Drawing.Size(284, 239), New System.Drawing.Size(89, 75), 2, 120, 435, -99)
                ' 335 by 199 scaled to a height of 54 gives 335 × 54 / 199 ≈ 91 wide. It starts at
                ' y 460, 25 lower than the two 75-high pictures beside it, so all four end between
                ' y 510 and 514.
                AddImages(System.Drawing.Image.FromFile("english/inhalation.jpg"), New System.Drawing.Size(335, 199), New System.Drawing.Size(91, 54), 2, 225, 460, -99)
                ' Of the four bottom-strip pictures, this is the one the other branches load from
                ' a language folder; the other three stay on the english folder everywhere.
                AddImages(System.Drawing.Image.FromFile("english/marine.jpg"), New System.Drawing.Size(335, 169), New System.Drawing.Size(107, 54), 2, 350, 460, -99)

                ' The asterisk in this title matches the footnote at y 452 at the foot of the same
                ' page.
                AddText(3, "RAIL CAR IDENTIFICATION CHART*", 475, 20, 0, 0, True, 9, True)
                ' Rail cars use two columns, at x 10 and x 220. The hopper keeps its ratio at a
                ' height of 90: 329 × 90 / 169 ≈ 175 wide, ending at x 185.
                AddImages(System.Drawing.Image.FromFile("english/hopper.jpg"), New System.Drawing.Size(329, 169), New System.Drawing.Size(175, 90), 3, 10, 20, 140)
                AddImages(System.Drawing.Image.FromFile("english/boxcar.jpg"), New System.Drawing.Size(329, 162), New System.Drawing.Size(183, 90), 3, 220, 20, 111)
                ' The second row at y 120 starts after the first row's 90-high pictures end at y
                ' 110; this 112-high picture ends at y 232, just above the label strip at y 240.
                AddImages(System.Drawing.Image.FromFile("english/pressure.jpg"), New System.Drawing.Size(329, 212), New System.Drawing.Size(175, 112), 3, 10, 120, 117)
                AddImages(System.Drawing.Image.FromFile("english/lowpressure.jpg"), New System.Drawing.Size(329, 201), New System.Drawing.Size(175, 107), 3, 220, 120, 131)
                ' The tank label pictures get -99 like the other pictures with no number in their
                ' file name; they end at y 343 (240 + 103), two units above the warning text at y
                ' 345.
                AddImages(System.Drawing.Image.FromFile("english/tanklabela.jpg"), New System.Drawing.Size(329, 148), New System.Drawing.Size(233, 103), 3, 10, 240, -99)
                AddImages(System.Drawing.Image.FromFile("english/tanklabelb.jpg"), New System.Drawing.Size(191, 148), New System.Drawing.Size(135, 103), 3, 260, 240, -99)
                ' This string carries explicit CR LF pairs, so its paragraph and list breaks come
                ' from the text itself, unlike the trailer text on page 4.
                AddText(3, emergency, 475, 140, 0, 345, False, 7.5F, False)
                ' Page 4 gets the same footnote string and arguments, so a wording change must be
                ' made in both calls of every branch.
                AddText(3, "*    The recommended guides should be considered as last resort if product cannot be identified by an other means.", 475, 100, 0, 452, True, 8, False)

                ' Trailers use two columns, at x 10 and x 250, with rows every 80 units from y 20
                ' to y 340; every picture is 75 high, leaving a five-unit gap between rows.
                AddText(4, "ROAD TRAILER IDENTIFICATION CHART*", 475, 20, 0, 0, True, 9, True)
                ' The width comes from keeping the ratio at a height of 75: 329 × 75 / 129 ≈ 191.
                AddImages(System.Drawing.Image.FromFile("english/131.jpg"), New System.Drawing.Size(329, 129), New System.Drawing.Size(191, 75), 4, 10, 20, 131)
                AddImages(System.Drawing.Image.FromFile("english/117.jpg"), New System.Drawing.Size(329, 131), New System.Drawing.Size(188, 75), 4, 250, 20, 117)
                AddImages(System.Drawing.Image.FromFile("english/137.jpg"), New System.Drawing.Size(329, 130), New System.Drawing.Size(190, 75), 4, 10, 100, 137)
                ' The taller source, 329 by 160, gives only 329 × 75 / 160 ≈ 154 wide, so this
                ' cell is narrower than its neighbours while the row height stays 75.
                AddImages(System.Drawing.Image.FromFile("english/117b.jpg"), New System.Drawing.Size(329, 160), New System.Drawing.Size(154, 75), 4, 250, 100, 117)
                AddImages(System.Drawing.Image.FromFile("english/137b.jpg"), New System.Drawing.Size(329, 125), New System.Drawing.Size(197, 75), 4, 10, 180, 137)
                AddImages(System.Drawing.Image.FromFile("english/134b.jpg"), New System.Drawing.Size(329, 128), New System.Drawing.Size(193, 75), 4, 250, 180, 134)
                AddImages(System.Drawing.Image.FromFile("english/117c.jpg"), New System.Drawing.Size(329, 127), New System.Drawing.Size(194, 75), 4, 10, 260, 117)
                ' The trailer pictures use guides 117 and 137 three times each; the b and c
                ' suffixes in the file names keep those pictures apart.
                AddImages(System.Drawing.Image.FromFile("english/111b.jpg"), New System.Drawing.Size(329, 143), New System.Drawing.Size(174, 75), 4, 250, 260, 111)
                ' This ninth picture sits alone in the left column; the right column ends with the
                ' row at y 260.
                AddImages(System.Drawing.Image.FromFile("english/137c.jpg"), New System.Drawing.Size(329, 166), New System.Drawing.Size(149, 75), 4, 10, 340, 137)

                ' trailer holds no line breaks of its own, so its layout within the 475 and 80
                ' passed here is left entirely to AddText.
                AddText(4, trailer, 475, 80, 0, 405, False, 7.5F, False)
                ' The footnote is the last call for each chart page, coming after the page's text
                ' block.
                AddText(4, "*    The recommended guides should be considered as last resort if product cannot be identified by an other means.", 475, 100, 0, 452, True, 8, False)


            ' The French branch adds the same number of texts and pictures to the same pages as
            ' the English one; only the strings, some folders and some sizes differ.
            Case "francais"

                ' This text has the same structure as the English warning: a paragraph, a blank
                ' line, an intro line, a blank line, then items a. and b., with the wrapped part
                ' of b indented six spaces.
                emergency = "ATTENTION: Le personnel d'intervention d'urgence doit se rappeler que la construction, les "
                emergency &= "accessoires et l'utilisation possible de différents wagons-citernes peuvent varier énormément. Un "
                emergency &= "wagon-citerne peut contenir des solides, des liquides ou des gaz, et ce contenu peut être sous "
                emergency &= "pression. Il est donc essentiel de consulter les documents d'expédition, le bulletin de composition du "
                emergency &= "train ou de communiquer avec les centres de contrôle concernés afin d'identifier les produits avant d'entreprendre toute intervention d'urgence." & ControlChars.NewLine & ControlChars.NewLine
                ' This fragment ends in "ci-" with no trailing space, so when it is joined to the
                ' next piece the result reads "ci-dessus"; adding a space would split the word.
                emergency &= "Les renseignements inscrits sur les côtés et les extrémités des wagons-citernes, tels qu'illustrés ci-"
                emergency &= "dessus, peuvent être utilisés pour identifier le produit soit:" & ControlChars.NewLine & ControlChars.NewLine
                emergency &= "a.    Le nom de la marchandise indiquée; ou" & ControlChars.NewLine
                emergency &= "b.    Les autres renseignements, tels la marque et le numéro du wagon, qui peuvent faciliter l'identification " & ControlChars.NewLine
                emergency &= "      du produit lorsqu'ils sont transmis à un centre de contrôle."
                ' As in the rail car text, this fragment ends in "ci-" without a space so the next
                ' piece completes the word; the whole string still has no newlines.
                trailer = "ATTENTION: Seules les formes de remorques les plus couramment utilisées sont reproduites ci-"
                trailer &= "dessus. Le personnel d'intervention d'urgence doit se rappeler qu'il existe un grand nombre de types de "
                trailer &= "remorques qui ne sont pas illustrées mais qui sont utilisées pour le transport des produits chimiques. "
                trailer &= "Les pages-guides recommandées s'appliquent aux plus dangereux des produits pouvant être "
                trailer &= "transportés dans les remorques en question."

                ' The French header lines use smaller sizes than English, 8 for the title and 6.5F
                ' for the subtitles, and the subtitles start at x 5 instead of 20; these numbers
                ' are set per language rather than shared.
                AddText(1, "TABLEAU DES PLAQUES ET GUIDES D'INTERVENTION À UTILISER SUR PLACE", 475, 20, 0, 0, True, 8, True)
                AddText(1, "N'UTILISEZ CE TABLEAU QUE SI LES MATIÈRES NE PEUVENT PAS ÊTRE IDENTIFIÉES EN UTILISANT", 475, 20, 5, 15, False, 6.5F, False)
                AddText(1, "LE DOCUMENT D'EXPÉDITION, UNE PLAQUE NUMÉROTÉE, OU UN NUMÉRO DE PANNEAU ORANGE", 475, 20, 5, 30, False, 6.5F, False)

                ' The placard pictures on pages 1 and 2 come from the english folder in this
                ' branch too, with the same sizes, positions and guide numbers as the English
                ' branch.
                AddImages(System.Drawing.Image.FromFile("english/111.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 10, 55, 111)
                AddImages(System.Drawing.Image.FromFile("english/112b.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 305, 55, 112)
                AddImages(System.Drawing.Image.FromFile("english/112a.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 10, 160, 112)
                AddImages(System.Drawing.Image.FromFile("english/114.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 165, 130, 114)
                AddImages(System.Drawing.Image.FromFile("english/112c.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 325, 160, 112)
                AddImages(System.Drawing.Image.FromFile("english/118.jpg"), New System.Drawing.Size(322, 239), New System.Drawing.Size(135, 100), 1, 10, 265, 118)
                AddImages(System.Drawing.Image.FromFile("english/121.jpg"), New System.Drawing.Size(323, 239), New System.Drawing.Size(135, 100), 1, 150, 235, 121)
                AddImages(System.Drawing.Image.FromFile("english/123.jpg"), New System.Drawing.Size(335, 233), New System.Drawing.Size(144, 100), 1, 305, 265, 123)
                AddImages(System.Drawing.Image.FromFile("english/122.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 10, 375, 122)
                AddImages(System.Drawing.Image.FromFile("english/125.jpg"), New System.Drawing.Size(146, 240), New System.Drawing.Size(61, 100), 1, 125, 375, 125)
                AddImages(System.Drawing.Image.FromFile("english/127.jpg"), New System.Drawing.Size(329, 332), New System.Drawing.Size(135, 136), 1, 185, 375, 127)
                AddImages(System.Drawing.Image.FromFile("english/128.jpg"), New System.Drawing.Size(146, 239), New System.Drawing.Size(61, 100), 1, 325, 375, 128)

                AddText(2, "TABLEAU DES PLAQUES ET GUIDES D'INTERVENTION À UTILISER SUR PLACE", 475, 20, 0, 0, True, 8, True)
                AddText(2, "N'UTILISEZ CE TABLEAU QUE SI LES MATIÈRES NE PEUVENT PAS ÊTRE IDENTIFIÉES EN UTILISANT", 475, 20, 5, 15, False, 6.5F, False)
                AddText(2, "LE DOCUMENT D'EXPÉDITION, UNE PLAQUE NUMÉROTÉE, OU UN NUMÉRO DE PANNEAU ORANGE", 475, 20, 5, 30, False, 6.5F, False)

                'row 1
                AddImages(System.Drawing.Image.FromFile("english/134.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 10, 55, 134)
                AddImages(System.Drawing.Image.FromFile("english/136.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 305, 50, 136)
                'row 2
                AddImages(System.Drawing.Image.FromFile("english/139.jpg"), New System.Drawing.Size(334, 239), New System.Drawing.Size(140, 100), 2, 10, 160, 139)
                AddImages(System.Drawing.Image.FromFile("english/143.jpg"), New System.Drawing.Size(238, 239), New System.Drawing.Size(100, 100), 2, 165, 100, 143)
                AddImages(System.Drawing.Image.FromFile("english/148.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 305, 155, 148)
                'row 3
                AddImages(System.Drawing.Image.FromFile("english/153a.jpg"), New System.Drawing.Size(329, 326), New System.Drawing.Size(135, 134), 2, 10, 265, 153)
                AddImages(System.Drawing.Image.FromFile("english/153b.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 180, 210, 153)
                AddImages(System.Drawing.Image.FromFile("english/158.jpg"), New System.Drawing.Size(329, 328), New System.Drawing.Size(135, 134), 2, 335, 225, 158)
                'row 4
                AddImages(System.Drawing.Image.FromFile("english/163.jpg"), New System.Drawing.Size(329, 328), New System.Drawing.Size(125, 125), 2, 200, 307, 163)
                AddImages(System.Drawing.Image.FromFile("english/171.jpg"), New System.Drawing.Size(240, 239), New System.Drawing.Size(100, 100), 2, 325, 360, 171)

                AddImages(System.Drawing.Image.FromFile("english/fumigate.jpg"), New System.Drawing.Size(320, 239), New System.Drawing.Size(100, 75), 2, 10, 435, -99)
                AddImages(System.Drawing.Image.FromFile("english/fumigateb.jpg"), New System.Drawing.Size(284, 239), New System.Drawing.Size(89, 75), 2, 120, 435, -99)
                AddImages(System.Drawing.Image.FromFile("english/inhalation.jpg"), New System.Drawing.Size(335, 199), New System.Drawing.Size(91, 54), 2, 225, 460, -99)
                ' Unlike the other three bottom-strip pictures, marine is read from the francais
                ' folder.
                AddImages(System.Drawing.Image.FromFile("francais/marine.jpg"), New System.Drawing.Size(335, 169), New System.Drawing.Size(107, 54), 2, 350, 460, -99)

                ' Every picture on rail car page 3 is read from the francais folder.
                AddText(3, "TABLEAU D'IDENTIFICATION DES WAGONS*", 475, 20, 0, 0, True, 9, True)
                AddImages(System.Drawing.Image.FromFile("francais/hopper.jpg"), New System.Drawing.Size(329, 169), New System.Drawing.Size(175, 90), 3, 10, 20, 140)
                AddImages(System.Drawing.Image.FromFile("francais/boxcar.jpg"), New System.Drawing.Size(329, 162), New System.Drawing.Size(183, 90), 3, 220, 20, 111)
                AddImages(System.Drawing.Image.FromFile("francais/lowpressure.jpg"), New System.Drawing.Size(329, 201), New System.Drawing.Size(175, 107), 3, 10, 120, 117)
                AddImages(System.Drawing.Image.FromFile("francais/pressure.jpg"), New System.Drawing.Size(329, 212), New System.Drawing.Size(175, 112), 3, 220, 120, 131)
                ' The French tank label pictures have different source sizes, so their scaled
                ' widths differ. 329 by 159 at a height of 103 gives 329 × 103 / 159 ≈ 213, and
                ' 329 by 135 gives about 251; both still start at y 240 and end at y 343.
                AddImages(System.Drawing.Image.FromFile("francais/tanklabela.jpg"), New System.Drawing.Size(329, 159), New System.Drawing.Size(213, 103), 3, 10, 240, -99)
                AddImages(System.Drawing.Image.FromFile("francais/tanklabelb.jpg"), New System.Drawing.Size(329, 135), New System.Drawing.Size(251, 103), 3, 260, 240, -99)
                ' This call passes 7.25F where English passes 7.5F; the position and the 475 and
                ' 140 arguments stay the same.
                AddText(3, emergency, 475, 140, 0, 345, False, 7.25F, False)
                AddText(3, "*    Les Guides recommandés sur cette page ne devraient être utilisés que dans les cas où le produit ne peut être identifié autrement.", 475, 100, 0, 452, True, 8, False)

                ' The trailer page title and all nine pictures below it use the francais folder,
                ' with the same positions and guide numbers as English.
                AddText(4, "TABLEAU D'IDENTIFICATION DES REMORQUES*", 475, 20, 0, 0, True, 9, True)
                AddImages(System.Drawing.Image.FromFile("francais/131.jpg"), New System.Drawing.Size(329, 129), New System.Drawing.Size(191, 75), 4, 10, 20, 131)
                AddImages(System.Drawing.Image.FromFile("francais/117.jpg"), New System.Drawing.Size(329, 131), New System.Drawing.Size(188, 75), 4, 250, 20, 117)
                AddImages(System.Drawing.Image.FromFile("francais/137.jpg"), New System.Drawing.Size(329, 130), New System.Drawing.Size(190, 75), 4, 10, 100, 137)
                AddImages(System.Drawing.Image.FromFile("francais/117b.jpg"), New System.Drawing.Size(329, 160), New System.Drawing.Size(154, 75), 4, 250, 100, 117)
                AddImages(System.Drawing.Image.FromFile("francais/137b.jpg"), New System.Drawing.Size(329, 125), New System.Drawing.Size(197, 75), 4, 10, 180, 137)
                AddImages(System.Drawing.Image.FromFile("francais/134b.jpg"), New System.Drawing.Size(329, 128), New System.Drawing.Size(193, 75), 4, 250, 180, 134)
                AddImages(System.Drawing.Image.FromFile("francais/117c.jpg"), New System.Drawing.Size(329, 127), New System.Drawing.Size(194, 75), 4, 10, 260, 117)
                AddImages(System.Drawing.Image.FromFile("francais/111b.jpg"), New System.Drawing.Size(329, 143), New System.Drawing.Size(174, 75), 4, 250, 260, 111)
                AddImages(System.Drawing.Image.FromFile("francais/137c.jpg"), New System.Drawing.Size(329, 166), New System.Drawing.Size(149, 75), 4, 10, 340, 137)

                ' The trailer text keeps 7.5F, as in English, while the Spanish branch passes
                ' 7.25F for the same call.
                AddText(4, trailer, 475, 80, 0, 405, False, 7.5F, False)
                AddText(4, "*    Les Guides recommandés sur cette page ne devraient être utilisés que dans les cas où le produit ne peut être identifié autrement.", 475, 100, 0, 452, True, 8, False)


            ' The Spanish branch loads placards for pages 1 and 2 from the english folder and the
            ' rail car and trailer pictures from the espanol folder.
            Case "espanol"

                emergency = "PRECAUCION: El personal de respuesta de emergencia deberá estar consciente de que los carros de "
                emergency &= "ferrocarril tienen amplias variaciones en su construccion, aditamentos y usos. Los carrotanques "
                emergency &= "pueden transportar productos que pueden ser sólidos, liquidos o gaseosos. Los productos pueden "
                emergency &= "estar bajo presión. Es esencial que los productos puedan ser identificados mediante la consulta de los "
                emergency &= "documentos de embarque, el manifiesto del tren o mediante contacto con los centros de despacho, antes de iniciar las acciones de respuesta." & ControlChars.NewLine & ControlChars.NewLine
                emergency &= "La información impresa a los costados o los extremos de los carrotanques, como se ilustran arriba, "
                emergency &= "pueden utilizarse para identificar el producto transportado, usando para ello:" & ControlChars.NewLine & ControlChars.NewLine
                emergency &= "a.    el nombre del producto impreso; o" & ControlChars.NewLine
                emergency &= "b.    la otra información ilustrada, especialmente el marcaje de reporte y el número del carro, el" & ControlChars.NewLine
                emergency &= "      cual al ser proporcionado al centro de despacho, facilitará la identificación del producto."
                ' This string ends without a newline and holds none inside, so like the other
                ' trailer texts it is a single paragraph.
                trailer = "PRECAUCION: Esta Tabla solamente ilustra las siluetas de remolques en general. El personal de "
                trailer &= "respuesta de emergencias deberá estar conciente de que existen muchas variaciones de remolques que "
                trailer &= "no están ilustrados en esta Tabla, que son utilizados para embarques de productos químicos. Las guías "
                trailer &= "sugeridas aqui, son para los productos más peligrosos que pudieran ser transportados en estos tipos de remolques."


                ' The Spanish title is the only header line given 495 instead of 475 and False as
                ' its last argument; its subtitles return to the English values of 475, x 20 and
                ' size 7.
                AddText(1, "TABLA DE CARTELES Y GUIA DE RESPUESTA INICIAL PARA USARSE EN EL LUGAR", 495, 20, 0, 0, True, 8.5F, False)
                AddText(1, "USE ESTA TABLA SOLAMENTE SI NO PUEDE IDENTIFICARLOS ESPECIFICAMENTE AL USAR EL", 475, 20, 20, 15, False, 7, False)
                AddText(1, "DOCUMENTO DE EMBARQUE, EL CARTEL NUMERADO, O EL NUMERO DE LA ETIQUETA NARANJA", 475, 20, 20, 30, False, 7, False)

                ' The placards again come from the english folder with unchanged arguments; only
                ' the header texts above them are Spanish.
                AddImages(System.Drawing.Image.FromFile("english/111.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 10, 55, 111)
                AddImages(System.Drawing.Image.FromFile("english/112b.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 305, 55, 112)
                AddImages(System.Drawing.Image.FromFile("english/112a.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 10, 160, 112)
                AddImages(System.Drawing.Image.FromFile("english/114.jpg"), New System.Drawing.Size(335, 239), New System.Drawing.Size(140, 100), 1, 165, 130, 114)
                AddImages(System.Drawing.Image.FromFile("english/112c.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 325, 160, 112)
                AddImages(System.Drawing.Image.FromFile("english/118.jpg"), New System.Drawing.Size(322, 239), New System.Drawing.Size(135, 100), 1, 10, 265, 118)
                AddImages(System.Drawing.Image.FromFile("english/121.jpg"), New System.Drawing.Size(323, 239), New System.Drawing.Size(135, 100), 1, 150, 235, 121)
                AddImages(System.Drawing.Image.FromFile("english/123.jpg"), New System.Drawing.Size(335, 233), New System.Drawing.Size(144, 100), 1, 305, 265, 123)
                AddImages(System.Drawing.Image.FromFile("english/122.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 1, 10, 375, 122)
                AddImages(System.Drawing.Image.FromFile("english/125.jpg"), New System.Drawing.Size(146, 240), New System.Drawing.Size(61, 100), 1, 125, 375, 125)
                AddImages(System.Drawing.Image.FromFile("english/127.jpg"), New System.Drawing.Size(329, 332), New System.Drawing.Size(135, 136), 1, 185, 375, 127)
                AddImages(System.Drawing.Image.FromFile("english/128.jpg"), New System.Drawing.Size(146, 239), New System.Drawing.Size(61, 100), 1, 325, 375, 128)

                ' The page 2 header repeats page 1's, including the 495 width and the False last
                ' argument for the title.
                AddText(2, "TABLA DE CARTELES Y GUIA DE RESPUESTA INICIAL PARA USARSE EN EL LUGAR", 495, 20, 0, 0, True, 8.5F, False)
                AddText(2, "USE ESTA TABLA SOLAMENTE SI NO PUEDE IDENTIFICARLOS ESPECIFICAMENTE AL USAR EL", 475, 20, 20, 15, False, 7, False)
                AddText(2, "DOCUMENTO DE EMBARQUE, EL CARTEL NUMERADO, O EL NUMERO DE LA ETIQUETA NARANJA", 475, 20, 20, 30, False, 7, False)

                'row 1
                AddImages(System.Drawing.Image.FromFile("english/134.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 10, 55, 134)
                AddImages(System.Drawing.Image.FromFile("english/136.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 305, 50, 136)
                'row 2
                AddImages(System.Drawing.Image.FromFile("english/139.jpg"), New System.Drawing.Size(334, 239), New System.Drawing.Size(140, 100), 2, 10, 160, 139)
                AddImages(System.Drawing.Image.FromFile("english/143.jpg"), New System.Drawing.Size(238, 239), New System.Drawing.Size(100, 100), 2, 165, 100, 143)
                AddImages(System.Drawing.Image.FromFile("english/148.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 305, 155, 148)
                'row 3
                AddImages(System.Drawing.Image.FromFile("english/153a.jpg"), New System.Drawing.Size(329, 326), New System.Drawing.Size(135, 134), 2, 10, 265, 153)
                AddImages(System.Drawing.Image.FromFile("english/153b.jpg"), New System.Drawing.Size(239, 239), New System.Drawing.Size(100, 100), 2, 180, 210, 153)
                AddImages(System.Drawing.Image.FromFile("english/158.jpg"), New System.Drawing.Size(329, 328), New System.Drawing.Size(135, 134), 2, 335, 225, 158)
                'row 4
                AddImages(System.Drawing.Image.FromFile("english/163.jpg"), New System.Drawing.Size(329, 328), New System.Drawing.Size(125, 125), 2, 200, 307, 163)
                AddImages(System.Drawing.Image.FromFile("english/171.jpg"), New System.Drawing.Size(240, 239), New System.Drawing.Size(100, 100), 2, 325, 360, 171)

                AddImages(System.Drawing.Image.FromFile("english/fumigate.jpg"), New System.Drawing.Size(320, 239), New System.Drawing.Size(100, 75), 2, 10, 435, -99)
                AddImages(System.Drawing.Image.FromFile("english/fumigateb.jpg"), New System.Drawing.Size(284, 239), New System.Drawing.Size(89, 75), 2, 120, 435, -99)
                AddImages(System.Drawing.Image.FromFile("english/inhalation.jpg"), New System.Drawing.Size(335, 199), New System.Drawing.Size(91, 54), 2, 225, 460, -99)
                AddImages(System.Drawing.Image.FromFile("francais/marine.jpg"), New System.Drawing.Size(335, 169), New System.Drawing.Size(107, 54), 2, 350, 460, -99)

                ' The pictures on this page and on page 4 come from the espanol folder.
                AddText(3, "TABLA DE IDENTIFICACION PARA CARROS DE FERROCARRIL*", 475, 20, 0, 0, True, 9, True)
                AddImages(System.Drawing.Image.FromFile("espanol/hopper.jpg"), New System.Drawing.Size(329, 169), New System.Drawing.Size(175, 90), 3, 10, 20, 140)
                AddImages(System.Drawing.Image.FromFile("espanol/boxcar.jpg"), New System.Drawing.Size(329, 162), New System.Drawing.Size(183, 90), 3, 220, 20, 111)
                AddImages(System.Drawing.Image.FromFile("espanol/lowpressure.jpg"), New System.Drawing.Size(329, 201), New System.Drawing.Size(175, 107), 3, 10, 120, 117)
                AddImages(System.Drawing.Image.FromFile("espanol/pressure.jpg"), New System.Drawing.Size(329, 212), New System.Drawing.Size(175, 112), 3, 220, 120, 131)
                ' The Spanish tank labels have their own positions: a at y 230 with height 110,
                ' and b at y 270 with height 70, so both end at y 340, five units above the text
                ' at y 345.
                AddImages(System.Drawing.Image.FromFile("espanol/tanklabela.jpg"), New System.Drawing.Size(329, 155), New System.Drawing.Size(233, 110), 3, 10, 230, -99)
                ' 329 by 174 scaled to a height of 70 gives 329 × 70 / 174 ≈ 132 wide, narrower
                ' than the English (135) and French (251) b pictures.
                AddImages(System.Drawing.Image.FromFile("espanol/tanklabelb.jpg"), New System.Drawing.Size(329, 174), New System.Drawing.Size(132, 70), 3, 260, 270, -99)
                ' This uses the same 7.25F size as the French branch for the rail car warning.
                AddText(3, emergency, 475, 140, 0, 345, False, 7.25F, False)
                ' This long single-line string has no embedded newline, so its line breaks within
                ' the 475 and 100 passed here are left to AddText.
                AddText(3, "*    Las guías recomendadas deben considerarse como el último recurso en caso de que el producto contenido en el remolque no pueda identificarse de otra manera.", 475, 100, 0, 452, True, 8, False)

                ' The trailer page uses the same nine positions, sizes and guide numbers as the
                ' other two languages.
                AddText(4, "TABLA DE IDENTIFICACION PARA REMOLQUES*", 475, 20, 0, 0, True, 9, True)
                AddImages(System.Drawing.Image.FromFile("espanol/131.jpg"), New System.Drawing.Size(329, 129), New System.Drawing.Size(191, 75), 4, 10, 20, 131)
                AddImages(System.Drawing.Image.FromFile("espanol/117.jpg"), New System.Drawing.Size(329, 131), New System.Drawing.Size(188, 75), 4, 250, 20, 117)
                AddImages(System.Drawing.Image.FromFile("espanol/137.jpg"), New System.Drawing.Size(329, 130), New System.Drawing.Size(190, 75), 4, 10, 100, 137)
                AddImages(System.Drawing.Image.FromFile("espanol/117b.jpg"), New System.Drawing.Size(329, 160), New System.Drawing.Size(154, 75), 4, 250, 100, 117)
                AddImages(System.Drawing.Image.FromFile("espanol/137b.jpg"), New System.Drawing.Size(329, 125), New System.Drawing.Size(197, 75), 4, 10, 180, 137)
                AddImages(System.Drawing.Image.FromFile("espanol/134b.jpg"), New System.Drawing.Size(329, 128), New System.Drawing.Size(193, 75), 4, 250, 180, 134)
                AddImages(System.Drawing.Image.FromFile("espanol/117c.jpg"), New System.Drawing.Size(329, 127), New System.Drawing.Size(194, 75), 4, 10, 260, 117)
                AddImages(System.Drawing.Image.FromFile("espanol/111b.jpg"), New System.Drawing.Size(329, 143), New System.Drawing.Size(174, 75), 4, 250, 260, 111)
                AddImages(System.Drawing.Image.FromFile("espanol/137c.jpg"), New System.Drawing.Size(329, 166), New System.Drawing.Size(149, 75), 4, 10, 340, 137)

                ' This passes 7.25F, while both other branches pass 7.5F for the trailer text.
                AddText(4, trailer, 475, 80, 0, 405, False, 7.25F, False)
                ' This is the last call of the branch; after it the Select ends and the sub adds
                ' nothing more.
                AddText(4, "*    Las guías recomendadas deben considerarse como el último recurso en caso de que el producto contenido en el remolque no pueda identificarse de otra manera.", 475, 100, 0, 452, True, 8, False)


        End Select


    End Sub

End Class
