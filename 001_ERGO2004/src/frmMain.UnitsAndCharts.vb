Imports System.IO
Imports TDGData.TDGData
Imports TDGUtilities.TDGUtilities
Imports TDGNotes.TDGNotes
Imports System.Reflection
Imports System.Resources

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

#Region "Menu Event Procedures"

    ''' <summary>
    ''' Checks imperial and unchecks metric so only one unit item is ever checked; mnuUnitDefault
    ''' relies on this when it reads mnuImperial.Checked.
    ''' </summary>
    Private Sub mnuImperial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImperial.Click
        mnuImperial.Checked = True
        mnuMetric.Checked = False
        main.Units = "imperial"
        ' FillTIHGrid reloads the grid only when the Tag is "update", so the Tag has to be set
        ' before the call or the grid keeps its old units.
        Me.dgTIH.Tag = "update"
        FillTIHGrid(main.Units)
        ' The TIH control is told about the new unit only while it is showing its own TIH view;
        ' otherwise it keeps its previous unit.
        If ucTIH.ShowTIH Then ucTIH.ChangeUnit = "imperial"
    End Sub

    Private Sub mnuMetric_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMetric.Click
        mnuImperial.Checked = False
        mnuMetric.Checked = True
        main.Units = "metric"
        ' Same Tag handshake as the imperial handler: it makes the FillTIHGrid call below actually
        ' run the query.
        Me.dgTIH.Tag = "update"
        FillTIHGrid(main.Units)
        If ucTIH.ShowTIH Then ucTIH.ChangeUnit = "metric"
    End Sub

    ''' <summary>
    ''' Saves the current choice as the default. Any state where imperial is unchecked is saved as
    ''' "metric".
    ''' </summary>
    Private Sub mnuUnitDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnitDefault.Click
        If mnuImperial.Checked Then
            WriteUnits("imperial")
        Else
            WriteUnits("metric")
        End If
    End Sub

#End Region


#Region " Placard Update "

    ''' <summary>
    ''' Builds a language-specific query over the green-table distances, runs it only when dgTIH.Tag
    ''' is "update", then clears the Tag. Every branch uses the same column aliases, so formatGrid
    ''' can style the grid whatever the language or unit.
    ''' </summary>
    Private Sub FillTIHGrid(ByVal m_unit As String)
        Dim dset As DataSet
        Dim sSQL As String
        ' The language string must match one of the three cases exactly. Any other value leaves
        ' sSQL empty.
        Select Case main.Language
            Case "english"
                ' Each distance has a unit label joined onto it inside the query, so the grid
                ' receives text such as a number followed by " km" rather than a bare number.
                If m_unit = "metric" Then
                    sSQL = "SELECT Green.ID, Green.Name_of_Material, " & _
                            "Green.SP_Isolate_meters + ' m' AS SP_ISOLATE, " & _
                            "Green.SP_Protect_Day_km + ' km' AS SP_PROTECT_DAY, " & _
                            "Green.SP_Protect_Night_km +' km' AS SP_PROTECT_NIGHT, " & _
                            "Green.LP_Isolate_meters + ' m' AS LP_ISOLATE, " & _
                            "Green.LP_Protect_Day_km +' km' AS LP_PROTECT_DAY, " & _
                            "Green.LP_Protect_Night_km +' km' AS LP_PROTECT_NIGHT" & _
                            " FROM Green"
                Else
                    sSQL = "SELECT Green.ID, Green.Name_of_Material, " & _
                            "Green.SP_Isolate_feets + ' ft' AS SP_ISOLATE, " & _
                            "Green.SP_Protect_Day_miles +' miles' AS SP_PROTECT_DAY, " & _
                            "Green.SP_Protect_Night_miles +' miles' AS SP_PROTECT_NIGHT, " & _
                            "Green.LP_Isolate_feets +' ft' AS LP_ISOLATE, " & _
                            "Green.LP_Protect_Day_miles +' miles' AS LP_PROTECT_DAY, " & _
                            "Green.LP_Protect_Night_miles+' miles' AS LP_PROTECT_NIGHT" & _
                            " FROM Green"
                End If

            ' French has no unit branch: it always selects the metric columns, whatever m_unit is.
            Case "francais"
                sSQL = "SELECT vert.ID, vert.Name_of_Material, " & _
                           "vert.SP_Isolate_meters + ' m' AS SP_ISOLATE, " & _
                           "vert.SP_Protect_Day_km + ' km' AS SP_PROTECT_DAY, " & _
                           "vert.SP_Protect_Night_km +' km' AS SP_PROTECT_NIGHT, " & _
                           "vert.LP_Isolate_meters + ' m' AS LP_ISOLATE, " & _
                           "vert.LP_Protect_Day_km +' km' AS LP_PROTECT_DAY, " & _
                           "vert.LP_Protect_Night_km +' km' AS LP_PROTECT_NIGHT" & _
                           " FROM vert"

            ' Spanish reads the same columns as English but labels imperial distances "pies" and
            ' "millas".
            Case "espanol"
                If m_unit = "metric" Then
                    sSQL = "SELECT verde.ID, verde.Name_of_Material, " & _
                           "verde.SP_Isolate_meters + ' m' AS SP_ISOLATE, " & _
                           "verde.SP_Protect_Day_km + ' km' AS SP_PROTECT_DAY, " & _
                           "verde.SP_Protect_Night_km +' km' AS SP_PROTECT_NIGHT, " & _
                           "verde.LP_Isolate_meters + ' m' AS LP_ISOLATE, " & _
                           "verde.LP_Protect_Day_km +' km' AS LP_PROTECT_DAY, " & _
                           "verde.LP_Protect_Night_km +' km' AS LP_PROTECT_NIGHT" & _
                           " FROM verde"
                Else
                    sSQL = "SELECT verde.ID, verde.Name_of_Material, " & _
                           "verde.SP_Isolate_feets + ' pies' AS SP_ISOLATE, " & _
                           "verde.SP_Protect_Day_miles +' millas' AS SP_PROTECT_DAY, " & _
                           "verde.SP_Protect_Night_miles +' millas' AS SP_PROTECT_NIGHT, " & _
                           "verde.LP_Isolate_feets +' pies' AS LP_ISOLATE, " & _
                           "verde.LP_Protect_Day_miles +' millas' AS LP_PROTECT_DAY, " & _
                           "verde.LP_Protect_Night_miles+' millas' AS LP_PROTECT_NIGHT" & _
                           " FROM verde"
                End If


        End Select

        ' Callers raise this flag: both unit menu handlers set it before calling.
        If Me.dgTIH.Tag = "update" Then
            Try
                Me.dgTIH.DataMember = "TIH"
                ' The data set is stored under the table name "TIH", which matches the DataMember
                ' set on the line above.
                dset = m_TDGData.GetDataSet(sSQL, "TIH")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ' The grid is formatted before the new data source is attached, using the shared "TIH"
            ' column aliases.
            formatGrid(Me.dgTIH, "TIH")
            Me.dgTIH.SetDataBinding(dset, "TIH")
        End If
        ' The flag is cleared even when no reload happened, so each later reload needs the Tag set
        ' again.
        Me.dgTIH.Tag = ""
    End Sub

    ''' <summary>
    ''' Runs when the mouse hovers over a label made by AddText. It hides the large picture and
    ''' shows the hovered text in lblTextLarge. The sender is read late-bound through its text and
    ''' font properties.
    ''' </summary>
    Private Sub DisplayText(ByVal sender As Object, ByVal e As EventArgs)
        picLarge.Visible = False
        Me.lblTextLarge.Visible = True
        Me.lblTextLarge.Text = sender.text
        ' Only the bold state is copied from the sender. The enlarged text is always Arial 10,
        ' whatever size the original label used.
        If sender.font.bold Then
            Me.lblTextLarge.Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        Else
            Me.lblTextLarge.Font = New System.Drawing.Font("Arial", 10)
        End If
    End Sub
    ''' <summary>
    ''' Creates a positioned Arial label and attaches it to one of four panels. Panel 1 is
    ''' pnlPlacards, 2 is pnlPlacards2, 3 is pnlRail and 4 is pnlRoad. Inside this method,
    ''' m_fontsize is the parameter and hides the field of the same name.
    ''' </summary>
    Private Sub AddText(ByVal m_panel As Integer, ByVal m_text As String, ByVal m_width As Integer, ByVal m_height As Integer, ByVal m_x As Integer, ByVal m_y As Integer, ByVal m_bold As Boolean, ByVal m_fontsize As Single, ByVal m_centre As Boolean)
        Dim lbl As New Label
        lbl.Size = New Size(m_width, m_height)
        lbl.Location = New Point(m_x, m_y)
        lbl.Text = m_text
        ' Hovering over the label copies its text into the large display area through DisplayText.
        AddHandler lbl.MouseHover, AddressOf DisplayText
        If m_centre Then
            lbl.TextAlign = ContentAlignment.MiddleCenter
        Else
            lbl.TextAlign = ContentAlignment.MiddleLeft
        End If
        If m_bold Then
            lbl.Font = New Font("Arial", m_fontsize, FontStyle.Bold)
        Else
            lbl.Font = New Font("Arial", m_fontsize)
        End If
        ' A panel number outside 1 to 4 matches no case, so the label is built but never added to
        ' any form.
        Select Case m_panel
            Case 1
                Me.pnlPlacards.Controls.Add(lbl)
            Case 2
                Me.pnlPlacards2.Controls.Add(lbl)
            Case 3
                Me.pnlRail.Controls.Add(lbl)
            Case 4
                Me.pnlRoad.Controls.Add(lbl)
        End Select

    End Sub
    ''' <summary>
    ''' Wraps an image in a ucPic with a large and a small size and attaches it to the panel
    ''' numbered as in AddText. When no guide number is passed it defaults to -99.
    ''' </summary>
    Private Sub AddImages(ByVal m_image As System.Drawing.Image, ByVal m_largePic As Size, ByVal m_smallPic As Size, ByVal m_panel As Integer, ByVal m_x As Integer, ByVal m_y As Integer, Optional ByVal m_guideNumber As Integer = -99)
        Dim pic As New PictureControl.ucPic(m_image, m_largePic, m_smallPic, m_guideNumber)

        ' A left click goes to GetGuidePage. A right click and a hover both go to DisplayImage.
        AddHandler pic.PictureLeftClick, AddressOf GetGuidePage
        AddHandler pic.PictureRightClick, AddressOf DisplayImage
        AddHandler pic.PictureMouseHover, AddressOf DisplayImage
        Dim row As Integer = 0
        Dim column As Integer = 0
        Dim count As Integer = 0
        Select Case m_panel
            Case 1
                For Each cnt As Control In Me.pnlPlacards.Controls
                    If TypeOf cnt Is PictureControl.ucPic Then
                        count += 1
                        If cnt.Left >= column Then column = cnt.Left + cnt.Width + 5
                        If count Mod 3 = 0 Then
                            row += 1
                            column = 0
                        End If
                    End If
                Next
                ' The picture is placed at exactly the m_x and m_y the caller passed.
                pic.Location = New Point(m_x, m_y)
                Me.pnlPlacards.Controls.Add(pic)
            Case 2
                For Each cnt As Control In Me.pnlPlacards2.Controls
                    If TypeOf cnt Is PictureControl.ucPic Then
                        count += 1
                        If cnt.Left >= column Then column = cnt.Left + cnt.Width + 5
                        If count Mod 4 = 0 Then
                            row += 1
                            column = 0
                        End If
                    End If
                Next
                pic.Location = New Point(m_x, m_y)
                Me.pnlPlacards2.Controls.Add(pic)
            Case 3

                For Each cnt As Control In Me.pnlRail.Controls
                    If TypeOf cnt Is PictureControl.ucPic Then
                        count += 1

                        If cnt.Left >= column Then column = cnt.Left + cnt.Width + 5
                        If count Mod 2 = 0 Then
                            row += 1
                            column = 0
                        End If
                    End If
                Next
                pic.Location = New Point(m_x, m_y)
                Me.pnlRail.Controls.Add(pic)
            Case 4

                For Each cnt As Control In Me.pnlRoad.Controls
                    If TypeOf cnt Is PictureControl.ucPic Then
                        count += 1
                        If cnt.Left >= column Then column = cnt.Left + cnt.Width + 5
                        If count Mod 2 = 0 Then
                            row += 1
                            column = 0
                        End If
                    End If
                Next
                pic.Location = New Point(m_x, m_y)
                Me.pnlRoad.Controls.Add(pic)
        End Select

    End Sub
    ''' <summary>
    ''' Loads an image embedded in the running executable. The resource name is the entry assembly
    ''' name, a dot, then the file name; for example, assembly "App" and file "a.gif" give
    ''' "App.a.gif".
    ''' </summary>
    Private Function getImages(ByVal m_filename As String) As Image
        Dim mAssembly As Assembly = Assembly.GetEntryAssembly()
        Dim appName As String
        appName = mAssembly.GetName().Name
        ' The lookup uses the entry assembly, not the one holding this form, so the images must be
        ' embedded in the executable that started the process.
        Dim strm As Stream = mAssembly.GetManifestResourceStream(appName + "." + m_filename)
        Dim bmp As Bitmap
        ' The bitmap is a copy of the one read from the resource stream, so it does not need the
        ' stream, which is closed right after.
        Using source As New Bitmap(strm)
            bmp = New Bitmap(source)
        End Using
        strm.Close()
        Return bmp
    End Function

#End Region

End Class
