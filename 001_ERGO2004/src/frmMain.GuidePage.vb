Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports TDGData
Imports ZalveNex

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Generated Code"

#End Region

    ''' <summary>
    ''' Builds a query for the current language, matching the material name prefix (with a
    ''' spill-case suffix) and the ID, then copies the first row into a DangerousGood for ucTIH;
    ''' e.g. English, Instance "water", material "Chlorine" gives LIKE 'Chlorine (when spilled in
    ''' water)%'.
    ''' </summary>
    Private Sub FillTIH(ByVal m_id As String, ByVal m_unit As String, ByVal m_material As String, Optional ByVal m_parentexists As Boolean = False)

        Dim ds As DataSet
        Dim sql As String
        Dim dg As New DangerousGood
        Dim s_land As String
        Dim s_water As String
        Dim s_weapon As String

        ' Callers set Instance before calling, so the water display is kept only when this lookup
        ' is for the spilled-in-water case.
        If ucTIH.Instance <> "water" Then
            ucTIH.ShowWater = False
        End If

        'get rid of possible apostrophes in the material name
        m_material = Replace(m_material, "'", "''")

        ' Only the three language values shown are handled; each chooses both the suffix wording
        ' and the table queried.
        Select Case main.Language
            Case "english"
                s_water = " (when spilled in water)"
                s_land = " (when spilled on land)"
                s_weapon = " (when used as a weapon)"
                ' When Instance is empty, as ToxicInhalation sets it for non-weapon cases, no
                ' suffix is added and only the plain name prefix is matched.
                Select Case ucTIH.Instance
                    Case "water"
                        m_material = Trim(m_material) & s_water
                    Case "land"
                        m_material = Trim(m_material) & s_land
                    Case "weapon"
                        m_material = Trim(m_material) & s_weapon
                End Select
                ' Units are appended in SQL, so stored 30 arrives as "30 m"; FillTIH reads the
                ' columns by position, so the order must stay ID, name, six metric, then six
                ' imperial.
                sql = "SELECT Green.ID, Green.Name_of_Material, " & _
                "Green.SP_Isolate_meters + ' m' AS SP_ISOLATE, " & _
                "Green.SP_Protect_Day_km + ' km' AS SP_PROTECT_DAY, " & _
                "Green.SP_Protect_Night_km +' km' AS SP_PROTECT_NIGHT, " & _
                "Green.LP_Isolate_meters + ' m' AS LP_ISOLATE, " & _
                "Green.LP_Protect_Day_km +' km' AS LP_PROTECT_DAY, " & _
                "Green.LP_Protect_Night_km +' km' AS LP_PROTECT_NIGHT, " & _
                "Green.SP_Isolate_feets + ' ft' AS SP_ISOLATE_I, " & _
                "Green.SP_Protect_Day_miles +' miles' AS SP_PROTECT_DAY_I, " & _
                "Green.SP_Protect_Night_miles +' miles' AS SP_PROTECT_NIGHT_I, " & _
                "Green.LP_Isolate_feets +' ft' AS LP_ISOLATE_I, " & _
                "Green.LP_Protect_Day_miles +' miles' AS LP_PROTECT_DAY_I, " & _
                "Green.LP_Protect_Night_miles+' miles' AS LP_PROTECT_NIGHT_I " & _
                "FROM Green where Name_of_Material like '" & m_material & "%' and ID=" & m_id

            Case "francais"
                s_water = " (lorsque déversé dans l’eau)"
                s_land = " (lorsque déversé sur le sol)"
                s_weapon = " (comme arme chimique)"
                Select Case ucTIH.Instance
                    Case "water"
                        m_material = Trim(m_material) & s_water
                    Case "land"
                        m_material = Trim(m_material) & s_land
                    Case "weapon"
                        m_material = Trim(m_material) & s_weapon
                End Select
                ' The French query returns only the eight metric columns, which is why item
                ' reading stops at index 7 for French.
                sql = "SELECT vert.ID, vert.Name_of_Material, " & _
                "vert.SP_Isolate_meters + ' m' AS SP_ISOLATE, " & _
                "vert.SP_Protect_Day_km + ' km' AS SP_PROTECT_DAY, " & _
                "vert.SP_Protect_Night_km +' km' AS SP_PROTECT_NIGHT, " & _
                "vert.LP_Isolate_meters + ' m' AS LP_ISOLATE, " & _
                "vert.LP_Protect_Day_km +' km' AS LP_PROTECT_DAY, " & _
                "vert.LP_Protect_Night_km +' km' AS LP_PROTECT_NIGHT " & _
                "FROM vert where Name_of_Material like '" & m_material & "%' and ID=" & m_id
            Case "espanol"
                s_water = " (cuando es derramado en el agua)"
                s_land = " (cuando es derramado sobre la tierra)"
                s_weapon = " (cuando es utilizado como una arma)"
                Select Case ucTIH.Instance
                    Case "water"
                        m_material = Trim(m_material) & s_water
                    Case "land"
                        m_material = Trim(m_material) & s_land
                    Case "weapon"
                        m_material = Trim(m_material) & s_weapon
                End Select
                ' Same fourteen-column order as the English query, with imperial units labelled
                ' pies and millas.
                sql = "SELECT verde.ID, verde.Name_of_Material, " & _
                "verde.SP_Isolate_meters + ' m' AS SP_ISOLATE, " & _
                "verde.SP_Protect_Day_km + ' km' AS SP_PROTECT_DAY, " & _
                "verde.SP_Protect_Night_km +' km' AS SP_PROTECT_NIGHT, " & _
                "verde.LP_Isolate_meters + ' m' AS LP_ISOLATE, " & _
                "verde.LP_Protect_Day_km +' km' AS LP_PROTECT_DAY, " & _
                "verde.LP_Protect_Night_km +' km' AS LP_PROTECT_NIGHT, " & _
                "verde.SP_Isolate_feets + ' pies' AS SP_ISOLATE_I, " & _
                "verde.SP_Protect_Day_miles +' millas' AS SP_PROTECT_DAY_I, " & _
                "verde.SP_Protect_Night_miles +' millas' AS SP_PROTECT_NIGHT_I, " & _
                "verde.LP_Isolate_feets +' pies' AS LP_ISOLATE_I, " & _
                "verde.LP_Protect_Day_miles +' millas' AS LP_PROTECT_DAY_I, " & _
                "verde.LP_Protect_Night_miles+' millas' AS LP_PROTECT_NIGHT_I " & _
                "FROM verde where  Name_of_Material like '" & m_material & "%' and ID=" & m_id

        End Select
        Try
            ' The result table is named "TIH" and is read by that name below; on an exception the
            ' message is shown and nothing is filled.
            ds = m_TDGData.GetDataSet(sql, "TIH")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        ' Runs before either branch is chosen, whether or not a row is found.
        ucTIH.Clear(m_parentexists)
        ' Only the first row is used; since the name is matched as a prefix, several rows could
        ' match and their order decides which one is shown.
        If ds.Tables("TIH").Rows.Count > 0 Then
            ' Item indexes follow the SELECT order: 0 ID, 1 name, 2 to 4 small spill isolate, day
            ' and night, 5 to 7 the same for large spills.
            dg.IDNumber = ds.Tables("TIH").Rows(0).Item(0)
            dg.MaterialName = ds.Tables("TIH").Rows(0).Item(1)
            dg.SmallIsolateM = ds.Tables("TIH").Rows(0).Item(2)
            dg.SmallDayProtectM = ds.Tables("TIH").Rows(0).Item(3)
            dg.SmallNightProtectM = ds.Tables("TIH").Rows(0).Item(4)
            dg.LargeIsolateM = ds.Tables("TIH").Rows(0).Item(5)
            dg.LargeDayProtectM = ds.Tables("TIH").Rows(0).Item(6)
            dg.LargeNightProtectM = ds.Tables("TIH").Rows(0).Item(7)
            ' Items 8 to 13 exist only in the English and Spanish queries, so the imperial fields
            ' stay unset for French.
            If main.Language <> "francais" Then
                dg.SmallIsolateI = ds.Tables("TIH").Rows(0).Item(8)
                dg.SmallDayProtectI = ds.Tables("TIH").Rows(0).Item(9)
                dg.SmallNightProtectI = ds.Tables("TIH").Rows(0).Item(10)
                dg.LargeIsolateI = ds.Tables("TIH").Rows(0).Item(11)
                dg.LargeDayProtectI = ds.Tables("TIH").Rows(0).Item(12)
                dg.LargeNightProtectI = ds.Tables("TIH").Rows(0).Item(13)
            End If
            ucTIH.DangerousGood = dg
        Else
            ' With no matching row, rtbGuide is tagged "full" and the TIH section is still shown.
            rtbGuide.Tag = "full"
            ucTIH.ShowTIH = True
        End If
    End Sub

    ''' <summary>
    ''' Asks in the current language whether the material was spilled in water and returns True only
    ''' for a Yes answer; when SkipWater is set it skips the question and returns True.
    ''' </summary>
    Private Function SpilledinWater(ByVal m_id As Integer, ByVal m_material As String, ByVal m_TIHland As Boolean) As Boolean
        Dim s_message As String
        Dim response As DialogResult
        Dim mB As frmMessageBox

        If Not ucTIH.SkipWater Then
            Select Case main.Language
                Case "english"
                    s_message = "Did the material spill in water?"
                    mB = New frmMessageBox(s_message, "Water Reactive Material", "Yes", DialogResult.Yes, "No", DialogResult.No, 200, 120, False)
                    response = mB.ShowDialog()
                    mB.Dispose()
                Case "francais"
                    s_message = "Le produit a-t-il été déversé dans l'eau?"
                    mB = New frmMessageBox(s_message, "Matière réagissant à l'eau", "Oui", DialogResult.Yes, "Non", DialogResult.No, 200, 120, False)
                    response = mB.ShowDialog()
                    mB.Dispose()
                Case "espanol"
                    s_message = "¿El producto se derramó en el agua?"
                    mB = New frmMessageBox(s_message, "Materiales Reactivos con el Agua", "Sí", DialogResult.Yes, "No", DialogResult.No, 250, 120, False)
                    response = mB.ShowDialog()
                    mB.Dispose()
            End Select
            ' Closing the dialog any way other than Yes counts as not spilled in water.
            If response = DialogResult.Yes Then
                SpilledinWater = True
            Else
                SpilledinWater = False
            End If
        Else
            ' Clearing the flag makes the skip apply to this one call; the next call asks again
            ' unless SkipWater is set anew.
            ucTIH.SkipWater = False
            SpilledinWater = True
        End If
    End Function

    ''' <summary>
    ''' Shows the TIH section, sets Instance to "weapon" for chemical weapon use or empty otherwise,
    ''' then loads distances through FillTIH with ucTIH.ShowParent passed on.
    ''' </summary>
    Private Sub ToxicInhalation(ByVal m_id As Integer, ByVal m_material As String, ByVal m_chemicalWeapon As Boolean)

        'check that the TIH section of the screen is visible
        ucTIH.ShowTIH = True
        If m_chemicalWeapon Then
            ucTIH.Instance = "weapon"
        Else
            ucTIH.Instance = ""
        End If

        'display the dangerous good's TIH and ERPG values
        FillTIH(CStr(m_id), main.Units, m_material, ucTIH.ShowParent)

    End Sub

    ''' <summary>
    ''' Split with no delimiter splits on single spaces, e.g. "1005 1017" gives {"1005", "1017"};
    ''' two spaces in a row yield an empty element.
    ''' </summary>
    Private Function CheckUN(ByVal m_unnum As String) As Array
        Dim un_array As Array
        un_array = Split(m_unnum)

        Return un_array
    End Function

    ''' <summary>
    ''' Checks every row of the results table against each requested number and appends the matching
    ''' name with a leading space; names come out in table order, a number given twice adds its name
    ''' twice, and with no match the result stays Nothing.
    ''' </summary>
    Private Function getResultsUN(ByVal m_unnum As String) As String
        Dim un() As String
        Dim i As Integer
        Dim row As DataRow
        Dim displayResults As DataSet
        Dim resultsUN As String
        un = CheckUN(m_unnum)
        displayResults = CType(dgResults.DataSource, DataSet)
        For Each row In displayResults.Tables("Results").Rows
            For i = 0 To UBound(un)
                If CStr(row("ID")) = un(i) Then
                    resultsUN &= " " & CStr(row("name_of_material"))
                End If
            Next
        Next
        Return resultsUN
    End Function

    ''' <summary>
    ''' Only the row name is lowercased before InStr, so m_name must already be lowercase for any
    ''' match; matching IDs are collected and passed through removeDuplicates.
    ''' </summary>
    Private Function getResultsName(ByVal m_name As String) As String
        Dim name As String
        Dim displayResults As DataSet
        Dim row As DataRow
        Dim resultsName As String

        displayResults = CType(dgResults.DataSource, DataSet)
        For Each row In displayResults.Tables("Results").Rows
            name = CStr(row("name_of_material"))
            If InStr(name.ToLower, m_name) > 0 Then
                resultsName &= " " & CStr(row("ID"))
            End If
        Next

        resultsName = removeDuplicates(resultsName)

        Return resultsName
    End Function
    ''' <summary>
    ''' Keeps an element only when it differs from the last one kept, so only adjacent repeats
    ''' collapse; " 1005 1005 1017" splits to {"", "1005", "1005", "1017"} and comes back as "  1005
    ''' 1017 ".
    ''' </summary>
    Private Function removeDuplicates(ByVal m_results As String) As String
        Dim splitString() As String
        Dim noDuplicates() As String
        Dim stringPos As Integer
        Dim oldstring As String
        Dim newstring As String
        Dim x As Integer

        splitString = Split(m_results)
        ' Sized to the whole input so it cannot overflow even with no repeats; slots past the last
        ' kept element stay Nothing.
        ReDim noDuplicates(UBound(splitString))
        stringPos = 0
        x = 0
        oldstring = splitString(x)
        noDuplicates(stringPos) = oldstring
        Do While x <= UBound(splitString)
            If splitString(x) = oldstring Then
                x += 1
            Else
                stringPos += 1
                noDuplicates(stringPos) = splitString(x)
                oldstring = splitString(x)
                x += 1
            End If
        Loop
        oldstring = ""
        ' Every slot, unused ones included, adds a space, which gives the extra leading and
        ' trailing spaces shown in the example above.
        For x = 0 To UBound(noDuplicates)
            oldstring &= " " & noDuplicates(x)
        Next
        Return oldstring
    End Function

    ''' <summary>
    ''' Resets the title and TIH areas, warns for guide numbers ending in P, decides how TIH
    ''' distances are shown from the water, chemical and toxic flags and m_spilled ("Y", "N" or "P"
    ''' for not yet asked), renders the guide sentences, lists gases produced, and records history
    ''' when m_key is given.
    ''' </summary>
    Private Sub GuidePage(ByVal m_key As String, ByVal m_guidenum As String, Optional ByVal m_material As String = "", Optional ByVal m_idnum As String = "", Optional ByVal m_water As Boolean = False, Optional ByVal m_chemical As Boolean = False, Optional ByVal m_toxic As Boolean = False, Optional ByVal m_spilled As String = "P", Optional ByVal m_parentexists As Boolean = False)
        Dim padWidth As Integer
        Dim total As Integer
        Dim ds As DataSet
        Dim explosive As Boolean
        Dim s_polymerization As String
        Dim s_title As String
        Dim s_pageblank As String
        Dim message As String
        Dim dg As DangerousGood
        Dim gases As ArrayList
        Dim dm_message As frmMessageBox
        Dim s_warning As String
        Dim s_explosive As String
        Dim dr As DataRow
        Dim s_sql As String

        s_title = ""
        total = 0
        s_polymerization = ""
        dg = New DangerousGood
        ucGuideTitle.GuideReset()
        ucTIH.Clear(m_parentexists)
        dg.MaterialName = m_material
        dg.IDNumber = m_idnum
        explosive = False
        ' A number such as "116P" raises the warning first; ShowDialog is modal, so the page is
        ' built only after it is dismissed.
        If m_guidenum.EndsWith("P") Then
            Select Case main.Language
                Case "english"
                    s_warning = "WARNING: This material is prone to explosive polymerization."
                    s_explosive = "Explosive polymerization"
                Case "francais"
                    s_warning = "ATTENTION: Ce produit peut se polymériser explosivement."
                    s_explosive = "Polymérisation explosive"
                Case "espanol"
                    s_warning = "ADVERTENCIA: Este material tiende a presentar riesgo de polimerización explosiva."
                    s_explosive = "Polimerización explosiva"
            End Select

            dm_message = New frmMessageBox(s_warning, s_explosive, "Ok", DialogResult.OK, "", DialogResult.Cancel, 200, 120, True)
            dm_message.MessageIcon = 2
            dm_message.ShowDialog()
            dm_message.Dispose()
        End If

        rtbGuide.Clear()
        rtbGuide.SelectionHangingIndent = 8
        ' The water-reactive case is checked before the chemical or toxic case; with none of the
        ' three flags set, the TIH section is hidden.
        If m_water Or m_chemical Or m_toxic Then
            If m_water Then
                Select Case m_spilled
                    Case "Y" 'water reactive material has been spilled in water
                        'copy material name to TIH box
                        ucTIH.ShowTIH = True
                        ucTIH.Instance = "water"
                        ucTIH.UnmodifiedName = m_material
                        'display the dangerous good's TIH and ERPG values
                        FillTIH(m_idnum, main.Units, m_material)
                        'display gases produced
                        gases = gasesProduced(m_idnum, m_material)
                    Case "N"  'water reactive material has not been spilled in water
                        If m_toxic Then
                            ucTIH.ShowTIH = True
                            ucTIH.Instance = "land"
                            'display the dangerous good's TIH and ERPG values
                            FillTIH(m_idnum, main.Units, m_material)
                        Else
                            ucTIH.ShowTIH = False
                            ucTIH.Visible = False
                        End If
                    Case "P"  'the code number has not yet been determnined.
                        ' The answer is written back into m_spilled, so addHistory at the end
                        ' records "Y" or "N" rather than "P".
                        If SpilledinWater(m_idnum, m_material, m_toxic) Then
                            m_spilled = "Y"    'the material was spilled in water
                            ucTIH.ShowTIH = True
                            ucTIH.Instance = "water"
                            'copy material name to TIH box
                            ucTIH.UnmodifiedName = m_material
                            'display the dangerous good's TIH and ERPG values
                            FillTIH(m_idnum, main.Units, m_material)
                            'display gases produced
                            gases = gasesProduced(m_idnum, m_material)
                        Else
                            m_spilled = "N"     'the material was not spilled in water
                            If m_toxic Then
                                ucTIH.ShowTIH = True
                                ucTIH.Instance = "land"
                                'display the dangerous good's TIH and ERPG values
                                FillTIH(m_idnum, main.Units, m_material)
                            Else
                                ucTIH.ShowTIH = False
                                ucTIH.Visible = False
                            End If
                        End If
                End Select
            ElseIf m_chemical Or m_toxic Then
                'copy material name to TIH box
                ucTIH.UnmodifiedName = m_material
                ' CInt requires a numeric ID here, while the water branches pass the ID text on
                ' unchanged.
                ToxicInhalation(CInt(m_idnum), m_material, m_chemical)
            End If
        Else
            ucTIH.ShowTIH = False
            ucTIH.Visible = False
        End If


        If m_guidenum.EndsWith("P") Then
            ' Trim('P'c) strips P from both ends, so "116P" becomes "116", which is placed
            ' unquoted in the query below; s_polymerization remembers that the P was there.
            m_guidenum = m_guidenum.Trim("P"c)
            s_polymerization = "P"
        End If
        Select Case main.Language
            Case "english"
                ' ORDER BY guides_pages.key fixes the row order that the per-code formatting and
                ' the second-row product line below rely on.
                s_sql = "SELECT sentences, code " & _
                         "FROM sentences_english, guides_pages " & _
                         "WHERE sentences_english.key = sentences_key " & _
                         "And guide_page = " & m_guidenum & " ORDER BY guides_pages.key"
                s_pageblank = "Page Intentionally Left Blank"
                If s_polymerization = "P" Then
                    s_polymerization = " Explosive Polymerization Hazard"
                End If
            Case "francais"
                s_sql = "SELECT sentences, code " & _
                         "FROM sentences_french, guides_pages " & _
                         "WHERE sentences_french.key = sentences_key " & _
                         "And guide_page = " & m_guidenum & " ORDER BY guides_pages.key"
                s_pageblank = "Intentionnellement laissée en blanc"
                If s_polymerization = "P" Then
                    s_polymerization = "Risque de polymérisation explosive"
                End If
            Case "espanol"
                s_sql = "SELECT sentences, code " & _
                         "FROM sentences_spanish, guides_pages " & _
                         "WHERE sentences_spanish.key = sentences_key " & _
                         "And guide_page = " & m_guidenum & " ORDER BY guides_pages.key"
                s_pageblank = "Esta página está en blanco en forma intencional"
                If s_polymerization = "P" Then
                    s_polymerization = "Riesgo de polimerización explosiva"
                End If
        End Select
        ' Any guide number beginning with 147 is not queried; a blank-page notice is drawn
        ' instead.
        If Not m_guidenum.StartsWith("147") Then
            Try
                ds = m_TDGData.GetDataSet(s_sql, "Guide")

                For Each dr In ds.Tables("Guide").Rows
                    ' Counts rows read so that the second row can be found below.
                    total += 1
                    message = CStr(dr("sentences"))
                    ' Each row's code sets the selection format before AppendText, so the text
                    ' appended next takes that format.
                    Select Case dr("code")
                        Case 0  'sentence 0
                            rtbGuide.SelectionAlignment = HorizontalAlignment.Left
                            rtbGuide.SelectionFont = New Font("Arial", m_fontsize, FontStyle.Regular)
                            message &= vbCrLf
                        Case 1  'sentence 1
                            rtbGuide.SelectionAlignment = HorizontalAlignment.Left
                            rtbGuide.SelectionFont = New Font("Arial", m_fontsize, FontStyle.Bold)
                            message &= vbCrLf
                        Case 2  'title
                            ucGuideTitle.PageTitle = message
                        Case 3  'GasType
                            rtbGuide.SelectionAlignment = HorizontalAlignment.Left
                            rtbGuide.SelectionFont = New Font("Arial", m_fontsize + 2, FontStyle.Bold)
                            rtbGuide.SelectionColor = Color.Snow
                            rtbGuide.SelectionBackColor = Color.Black
                            ' The tabs on both sides lengthen the black band drawn behind the gas
                            ' type heading.
                            message = vbTab & vbTab & vbTab & vbTab & message _
                                      & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbCrLf
                        Case 4  'Emergency Response Assistance
                            rtbGuide.SelectionAlignment = HorizontalAlignment.Left
                            rtbGuide.SelectionFont = New Font("Arial", m_fontsize + 2, FontStyle.Bold)
                            rtbGuide.SelectionColor = Color.Black
                            rtbGuide.SelectionBackColor = Color.Silver
                            message &= vbCrLf
                        Case 5  'sentence number
                            ucGuideTitle.GuideNum = message
                        Case 6  'sentence 2
                            rtbGuide.SelectionAlignment = HorizontalAlignment.Left
                            rtbGuide.SelectionFont = New Font("Arial", m_fontsize, FontStyle.Bold)
                            rtbGuide.SelectionColor = Color.Black
                            rtbGuide.SelectionBackColor = Color.White
                            message &= vbCrLf
                    End Select
                    ' Codes 2 and 5 fill the title control and are kept out of the body text.
                    If dr("code") <> 2 AndAlso dr("code") <> 5 Then
                        rtbGuide.AppendText(message)
                    End If
                    ' Built only on the second row and only when a material was given; "ID No." is
                    ' added only for an ID above zero, e.g. "Chlorine", "1017", no P gives
                    ' "Chlorine, ID No.1017 ".
                    If total = 2 And m_material <> "" Then  'second row is always the material name and id
                        If CDbl(m_idnum) > 0 Then
                            message = m_material & ", ID No." & m_idnum & " " _
                                      & s_polymerization
                        Else
                            message = m_material & " " & s_polymerization
                        End If
                        ucGuideTitle.ProductInfo = message
                    End If
                Next
                ' Runs once after all rows, so the title's final height is used; the height is
                ' changed relative to its current value, not set outright.
                rtbGuide.Height = rtbGuide.Height - (ucGuideTitle.Height - 56)
                rtbGuide.Top = ucGuideTitle.Top + ucGuideTitle.Height + 5
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' The blank lines push the notice down the page.
            rtbGuide.AppendText(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
            If s_pageblank.Length = 13 Then
                padWidth = 65
            Else
                padWidth = 60
            End If
            ' PadLeft right-aligns the notice in padWidth characters; the 29-character English
            ' text with padWidth 60 gets 31 leading spaces, and the empty s_title pads to 60 spaces.
            s_pageblank = s_pageblank.PadLeft(padWidth, " "c)
            s_title = s_title.PadRight(padWidth, " "c)
            s_pageblank &= s_title & vbCrLf
            rtbGuide.SelectionAlignment = HorizontalAlignment.Left
            rtbGuide.SelectionFont = New Font("Arial", m_fontsize + 2, FontStyle.Bold)
            rtbGuide.SelectionColor = Color.Snow
            rtbGuide.SelectionBackColor = Color.Black
            rtbGuide.AppendText(s_pageblank)
        End If
        ' Puts the caret back at the start of the text.
        rtbGuide.Select(0, 0)
        lstGuide.Tag = "Update"
        ' Switches the tab control to its fifth tab.
        TabControl1.SelectedIndex = 4
        ' gases is only set in the spilled-in-water branches, so this list is shown only in that
        ' case.
        If gases IsNot Nothing Then
            If gases.Count > 0 Then
                ' Each gas is added to ucTIH by name and ID, then GasMessage receives the whole
                ' list together with the material built from the caller's name and ID.
                Dim data As DangerousGood
                For x As Integer = 0 To gases.Count - 1
                    data = CType(gases(x), DangerousGood)
                    ucTIH.AddProduct(data.MaterialName, data.IDNumber)
                Next
                GasMessage(gases, dg)
            End If
        End If

        ' History is recorded only when a key is given; the P removed earlier is put back so "116"
        ' is stored as "116P", and m_spilled carries any answer obtained above.
        If m_key <> "" Then
            If s_polymerization <> "" Then
                m_guidenum &= "P"
            End If
            addHistory(m_idnum, m_material, m_key, m_guidenum, m_water, m_chemical, m_toxic, m_spilled)
        End If
    End Sub


End Class
