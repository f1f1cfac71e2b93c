Option Strict Off
Option Explicit On 
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Leadit.Data

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Private Members"

#End Region

#Region "Gases Produced Message"
    ''' <summary>
    ''' Joins the names of the gases in m_gases into one comma-separated list and builds a warning
    ''' in the language chosen by main.Language. It picks singular or plural wording and title from
    ''' the gas count and shows the text in a modal ZalveNex.frmMessageBox.
    ''' </summary>
    Private Sub GasMessage(ByVal m_gases As ArrayList, ByVal m_material As DangerousGood)

        Dim m_dangergas As DangerousGood
        Dim m_i As Integer
        Dim m_message As String = ""
        Dim m_itemlist As String = ""
        Dim m_obox As ZalveNex.frmMessageBox

        ' Every gas gets a trailing ", " here, so two gases named A and B give "A, B, " at this
        ' point.
        For m_i = 0 To m_gases.Count - 1
            m_dangergas = CType(m_gases(m_i), DangerousGood)
            m_itemlist = m_itemlist & m_dangergas.MaterialName & ", "
        Next
        ' Drops the final two characters, so "A, B, " becomes "A, B".
        m_itemlist = Mid$(m_itemlist, 1, Len(m_itemlist) - 2)

        ' The case keys "english", "francais" and "espanol" are the same strings getLanguage
        ' returns when m_prompt is False.
        Select Case main.Language
            Case "english"
                m_message = "WARNING: Toxic Inhalation Hazard!" & vbCrLf & vbCrLf
                ' More than one gas selects the plural title and the "for each gas" sentence;
                ' exactly one selects the singular forms.
                If m_gases.Count > 1 Then
                    m_message = m_message & m_material.MaterialName & ", ID No. " & m_material.IDNumber & _
                            ", produces large amounts of toxic vapours of " & _
                            m_itemlist & " when spilled in water." & vbCrLf & vbCrLf & "Pertinent information can be displayed for each gas by selecting it from the list at the top left of the green header."
                    m_obox = New ZalveNex.frmMessageBox(m_message, "Gases Produced", "OK", DialogResult.Yes, "", DialogResult.Cancel, 230, 230, True)
                Else
                    m_message = m_message & m_material.MaterialName & ", ID No. " & m_material.IDNumber & _
                    ", produces large amounts of toxic vapours of " & _
                    m_itemlist & " when spilled in water." & vbCrLf & vbCrLf & "Pertinent information can be displayed for this gas by selecting it from the list at the top left of the green header."
                    m_obox = New ZalveNex.frmMessageBox(m_message, "Gas Produced", "OK", DialogResult.Yes, "", DialogResult.Cancel, 230, 230, True)
                End If
            Case "francais"
                m_message = "ATTENTION: Toxique par inhalation!" & vbCrLf & vbCrLf
                If m_gases.Count > 1 Then
                    m_message = m_message & m_material.MaterialName & ", NIP " & m_material.IDNumber & _
                    ", génère de grandes quantités de vapeurs toxiques de " & m_itemlist & " lors d'un déversement dans l'eau." & vbCrLf & vbCrLf & "Les informations particulières pour chacun des gaz peuvent être visualisées en les sélectionnant à partir de la liste située au haut de la page, à gauche de l'entête verte."
                    m_obox = New ZalveNex.frmMessageBox(m_message, "Gaz produits", "OK", DialogResult.Yes, "", DialogResult.Cancel, 230, 230, True)
                Else
                    m_message = m_message & m_material.MaterialName & ", NIP " & m_material.IDNumber & _
                    ", génère de grandes quantités de vapeurs toxiques de " & m_itemlist & " lors d'un déversement dans l'eau." & vbCrLf & vbCrLf & "Les informations particulières pour ce gaz peuvent être visualisées en le sélectionnant à partir de la liste située au haut de la page, à gauche de l'entête verte."
                    m_obox = New ZalveNex.frmMessageBox(m_message, "Gaz produit", "OK", DialogResult.Yes, "", DialogResult.Cancel, 230, 230, True)
                End If
            ' The Spanish singular and plural messages share the same body text and differ only in
            ' the title, and both pass 300 rather than 230 as the first numeric argument.
            Case "espanol"
                m_message = "PELIGRO: Riesgo de Inhalación Tóxica!" & vbCrLf & vbCrLf
                If m_gases.Count > 1 Then
                    m_message = m_message & m_material.MaterialName & ", NIP " & m_material.IDNumber & _
                   ", produce grandes cantidades de vapores tóxicos de " & m_itemlist & " cuando es derramado en agua." & vbCrLf & vbCrLf & "Se puede mostrar más información acerca del gas producido, seleccionándolo de la lista en el superior izquierdo de color verde."
                    m_obox = New ZalveNex.frmMessageBox(m_message, "Gases Producidos", "OK", DialogResult.Yes, "", DialogResult.Cancel, 300, 230, True)
                Else
                    m_message = m_message & m_material.MaterialName & ", NIP " & m_material.IDNumber & _
                   ", produce grandes cantidades de vapores tóxicos de " & m_itemlist & " cuando es derramado en agua." & vbCrLf & vbCrLf & "Se puede mostrar más información acerca del gas producido, seleccionándolo de la lista en el superior izquierdo de color verde."
                    m_obox = New ZalveNex.frmMessageBox(m_message, "Gas Producido", "OK", DialogResult.Yes, "", DialogResult.Cancel, 300, 230, True)
                End If

        End Select
        ' The icon is set after the Select so it applies to whichever language branch built the
        ' box; ShowDialog blocks until the user closes it.
        m_obox.MessageIcon = 2
        m_obox.ShowDialog()

    End Sub

#End Region

    ''' <summary>
    ''' Queries the water table for the current language by ID number and name. Each matching row
    ''' yields its first gas always, and its second and third gases only when their name columns are
    ''' not null. The result is returned as an ArrayList of DangerousGood in that order.
    ''' </summary>
    Private Function gasesProduced(ByVal m_idnum As String, ByVal m_materialname As String) As ArrayList

        Dim m_data_set As DataSet
        Dim m_data_row As DataRow
        Dim m_dangergas As New DangerousGood
        Dim m_gasList As New ArrayList
        Dim m_gassecond As New DangerousGood
        Dim m_gasthird As New DangerousGood
        Dim m_sql As String

        ' Doubles single quotes so the name stays one SQL string literal, for example a name
        ' containing ' becomes '' inside the quoted value.
        m_materialname = Replace(m_materialname, "'", "''")

        Select Case main.Language
            Case "english"
                ' m_idnum is placed unquoted, so the id column is compared as a number while the
                ' name is compared as a quoted string.
                m_sql = "Select * from water_english where id=" & m_idnum & " and name='" & m_materialname & "'"
            Case "francais"
                m_sql = "Select * from water_french where id=" & m_idnum & " and name='" & m_materialname & "'"
            Case "espanol"
                m_sql = "Select * from water_spanish where id=" & m_idnum & " and name='" & m_materialname & "'"
        End Select

        Try
            m_data_set = m_TDGData.GetDataSet(m_sql, "Gases")
        Catch exp As Exception
            MessageBox.Show(exp.Message)
            Return m_gasList
        End Try

        ' A material matching several rows contributes the gases of every row, appended row by
        ' row.
        For Each m_data_row In m_data_set.Tables("Gases").Rows
            m_dangergas.MaterialName = m_data_row("First_name_search")
            m_dangergas.IDNumber = m_data_row("First_ID")
            m_gasList.Add(m_dangergas)
            ' A null second or third name marks that the row lists fewer gases, so that slot is
            ' not added.
            If m_data_row("second_name_search") IsNot DBNull.Value Then
                m_gassecond.MaterialName = (m_data_row("Second_name_search"))
                m_gassecond.IDNumber = (m_data_row("Second_ID"))
                m_gasList.Add(m_gassecond)
            End If
            If m_data_row("third_name_search") IsNot DBNull.Value Then
                m_gasthird.MaterialName = (m_data_row("Third_name_search"))
                m_gasthird.IDNumber = (m_data_row("Third_ID"))
                m_gasList.Add(m_gasthird)
            End If
        Next m_data_row

        Return (m_gasList)

    End Function

    ''' <summary>
    ''' Keeps at most one history row per material key and language. It first deletes any existing
    ''' row with that key and language, then inserts a new one and reloads the history. Flags are
    ''' stored as 'Y' or 'N' text.
    ''' </summary>
    Private Sub addHistory(ByVal m_unid As String, ByVal m_material As String, ByVal m_key As String, ByVal m_guidenum As String, ByVal m_water As Boolean, ByVal m_chemical As Boolean, ByVal m_toxic As Boolean, ByVal m_spilled As String)

        Dim m_count As Integer
        Dim m_delete As String
        Dim m_fValue As Integer
        Dim m_values As String
        Dim m_check As String
        Dim m_sql As String

        ' Opens the INSERT with the key as the first value. The remaining values are built
        ' separately in m_values, in the same order as the column list: language, guide number, ID
        ' number, water, chemical, toxic, spilled.
        m_sql = "insert into history ( material_key, material_language, guide_num, id_num, water, chemical, toxic, spilled" & " ) values (" & _
        m_key & ", "

        ' The count is scoped to both key and language, so the same material looked up in another
        ' language keeps its own separate entry.
        m_check = "select count(*) from history where material_key=" & m_key & " and material_language='" & getLanguage(False).ToLower & "'"

        Try

            m_count = m_TDGData.SQLcount(m_check)

            ' The delete runs only when a matching row exists, so the insert that follows replaces
            ' rather than duplicates it.
            If m_count > 0 Then

                m_delete = "delete from history where material_key = " & m_key & " and material_language='" & getLanguage(False).ToLower & "'"
                Try
                    m_TDGData.execSQLstr(m_delete)
                Catch exp As Exception
                    MessageBox.Show(exp.Message)
                End Try

            End If

        Catch exp As Exception
            MessageBox.Show(exp.Message, "ERGO Error")
        End Try

        ' m_values starts as Nothing, and VB string concatenation treats Nothing as an empty string,
        ' so this produces just the quoted language value.
        m_values = m_values & "'" & getLanguage(False).ToLower & "', "
        ' The guide number is quoted with its single quotes doubled, while the ID number that
        ' follows is inserted unquoted as a numeric value.
        m_values = m_values & "'" & Replace(m_guidenum, "'", "''") & "', "
        m_values = m_values & m_unid & ", "

        ' Each Boolean flag becomes 'Y' for True and 'N' for False.
        If m_water = True Then
            m_values = m_values & "'Y', "
        Else
            m_values = m_values & "'N', "
        End If

        If m_chemical = True Then
            m_values = m_values & "'Y', "
        Else
            m_values = m_values & "'N', "
        End If

        If m_toxic = True Then
            m_values = m_values & "'Y', "
        Else
            m_values = m_values & "'N', "
        End If

        ' Only the codes Y, N and P are copied into the statement as the spilled value.
        Select Case m_spilled
            Case "Y"
                m_values = m_values & "'Y'"
            Case "N"
                m_values = m_values & "'N'"
            Case "P"
                m_values = m_values & "'P'"
        End Select

        m_values = m_values & ")"

        m_sql = m_sql & m_values

        Try
            m_fValue = m_TDGData.execSQLstr(m_sql)
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try

        ' An execSQLstr return of -9999 shows this message. If execSQLstr threw instead, m_fValue
        ' stays 0 and only the exception text was shown.
        If m_fValue = -9999 Then
            MessageBox.Show("Add history Error")
        End If

        ' The history is reloaded whether or not the insert succeeded.
        loadHistory()
    End Sub

    ''' <summary>
    ''' With m_prompt True, returns a label in the selected language, such as "Langue: Français".
    ''' With m_prompt False, returns the lowercase key, such as "francais". When m_dir is True, only
    ''' the key is returned, whatever m_prompt is. If no menu item is checked, no Return runs and
    ''' the function returns Nothing.
    ''' </summary>
    Private Function getLanguage(ByVal m_prompt As Boolean, Optional ByVal m_dir As Boolean = False) As String
        ' retrieving current interface language

        If m_dir = False Then

            ' The first checked item wins, so if several are checked, English takes precedence
            ' over French and French over Spanish.
            If mnuEnglish.Checked = True Then
                If m_prompt = True Then
                    Return "Language: English"
                Else
                    Return "english"
                End If
            ElseIf mnuFrench.Checked = True Then
                If m_prompt = True Then
                    Return "Langue: Français"
                Else
                    Return "francais"
                End If
            ElseIf mnuSpanish.Checked = True Then
                If m_prompt = True Then
                    Return "Lengua: Español"
                Else
                    Return "espanol"
                End If
            End If
        Else
            If mnuEnglish.Checked = True Then
                Return "english"
            ElseIf mnuFrench.Checked = True Then
                Return "francais"
            ElseIf mnuSpanish.Checked = True Then
                Return "espanol"
            End If
        End If

    End Function


End Class
