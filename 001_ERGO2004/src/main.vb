Imports System.xml
Imports TDGData
Imports System.Globalization
Imports System.Threading
''' <summary>
''' Holds application-wide settings and the startup routine; forms read its properties, while
''' setLanguage and AppClose steer the window loop in Main.
''' </summary>
Module main
	
	Private m_nfi As System.Globalization.NumberFormatInfo
    Private m_frmMain As Form = New frmMain
    Private m_frmsplash As Form
    Private m_TDGData As TDGData.TDGData
    ''' <summary>
    ''' Main's loop keeps reopening the main window while this is True; AppClose clears it and
    ''' setLanguage sets it.
    ''' </summary>
    Private m_apprun As Boolean = True
    ''' <summary>
    ''' True only between a later setLanguage call and the close of the current main window; Main
    ''' resets it after each ShowDialog returns.
    ''' </summary>
    Private m_changeLang As Boolean = False
    Private m_appLanguage As String = "English"
    Private m_printMenu As Boolean = True
    Private m_largeBar As Boolean = False
    Private m_splash As Boolean = True
    Private m_units As String

    Public Property appRun() As Boolean
        Get
            Return m_apprun
        End Get
        Set(ByVal Value As Boolean)
            m_apprun = Value
        End Set
    End Property

    Public Property TDGData() As TDGData.TDGData
        Get
            Return m_TDGData
        End Get
        Set(ByVal Value As TDGData.TDGData)
            m_TDGData = Value
        End Set
    End Property
    Public ReadOnly Property ChangeLanguage() As Boolean
        Get
            Return m_changeLang
        End Get
    End Property
	Public ReadOnly Property Language() As String
        Get
            Return m_appLanguage
        End Get
	End Property
	''' <summary>
	''' Startup order: read settings including language, apply the culture, show the splash if
	''' enabled, then run the main window loop.
	''' </summary>
	Public Sub Main()

        'get Language
        ReadXML(True)

		'set language
		setLanguage(m_appLanguage, True)

        If m_splash = True Then
            m_frmsplash = New frmSplash
            m_frmsplash.ShowDialog()
        End If

		' With no printers installed, the print menu is turned off whatever the settings say.
		Dim numInstalled As Integer = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count

        If m_printMenu = True Then
            If (numInstalled = 0) Then
                m_printMenu = False
            End If
        End If
		' Each pass rereads settings except the language, so a language chosen through setLanguage
		' survives, and builds a fresh main window; ShowDialog blocks until that window closes. The
		' printer check holds over the reread print setting.
		Do While m_apprun
            ReadXML()
            If numInstalled = 0 Then m_printMenu = False
            m_frmMain = Nothing
            m_frmMain = New frmMain
            m_frmMain.ShowDialog()

            m_changeLang = False
        Loop
	End Sub
    Public Property PrintMenu() As Boolean
        Get
            Return m_printMenu
        End Get
        Set(ByVal Value As Boolean)
            m_printMenu = Value
        End Set
    End Property
    Public Property LargeTool() As Boolean
        Get
            Return m_largeBar
        End Get
        Set(ByVal Value As Boolean)
            m_largeBar = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads ERGO2004.xml from the current directory; the language is taken only when m_lang is
    ''' True, which is the first call from Main.
    ''' </summary>
    Private Sub ReadXML(Optional ByVal m_lang As Boolean = False)

        Try
            Dim doc As XmlDocument
            Dim m_GetLanguage As XmlNode
            Dim m_GetSplash As XmlNode
            Dim m_GetToolbar As XmlNode
            Dim m_GetPrint As XmlNode
            Dim m_GetUnit As XmlNode

            doc = New XmlDocument
            ' A missing file or node raises an exception that is only shown in a message box;
            ' settings assigned before the failing step keep their new values and the rest keep
            ' their old ones.
            doc.Load("ERGO2004.xml")
            m_GetLanguage = doc.DocumentElement.SelectSingleNode("/application/language")
            m_GetSplash = doc.DocumentElement.SelectSingleNode("/application/splash")
            m_GetPrint = doc.DocumentElement.SelectSingleNode("/application/print")
            m_GetToolbar = doc.DocumentElement.SelectSingleNode("/application/toolbar")
            m_GetUnit = doc.DocumentElement.SelectSingleNode("/application/unit")

            If m_lang = True Then
                ' Values other than the three lowercase names leave the current language
                ' unchanged.
                Select Case m_GetLanguage.InnerText
                    Case "english"
                        m_appLanguage = "english"
                    Case "francais"
                        m_appLanguage = "francais"
                    Case "espanol"
                        m_appLanguage = "espanol"
                End Select
            End If

            ' Matches are exact and case-sensitive: only "true" enables splash and print, and only
            ' "large" selects the large toolbar.
            If m_GetSplash.InnerText = "true" Then
                m_splash = True
            Else
                m_splash = False
            End If
            If m_GetPrint.InnerText = "true" Then
                m_printMenu = True
            Else
                m_printMenu = False
            End If
            If m_GetToolbar.InnerText = "large" Then
                m_largeBar = True
            Else
                m_largeBar = False
            End If

            m_units = m_GetUnit.InnerText

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

	''' <summary>
	''' Switches the UI culture and closes the current main window, so Main's loop rebuilds it in
	''' the new language; m_first is True only for the startup call, which does not flag a change.
	''' </summary>
	Public Sub setLanguage(ByVal m_language As String, ByVal m_first As Boolean)
		If m_first = False Then
			m_changeLang = True
        End If

        Select Case m_language
            Case "english"
                System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")

                m_frmMain.Close()
            Case "francais"
                ' Only French captures a number format, kept in m_nfi for NumFormat; other
                ' languages leave m_nfi as it was, which is Nothing if French was never chosen.
                m_nfi = (New System.Globalization.CultureInfo("fr-CA", False)).NumberFormat
                System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("fr-CA")

                m_frmMain.Close()
            Case "espanol"
                System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("es-MX")

                m_frmMain.Close()
        End Select

        ' The name is stored even when it matched none of the cases, and m_apprun is set so the
        ' loop reopens the window.
        m_appLanguage = m_language
        m_apprun = True

    End Sub

    ''' <summary>
    ''' Closes the data source and the main window, then clears m_apprun so Main's loop ends once
    ''' ShowDialog returns.
    ''' </summary>
    Public Sub AppClose()

        ' The window holds no data object when the database could not be opened.
        If m_TDGData IsNot Nothing Then m_TDGData.Close()
        m_frmMain.Close()
        m_apprun = False

    End Sub

    Public Property Units() As String
        Get
            Return m_units
        End Get
        Set(ByVal Value As String)
            m_units = Value
        End Set
    End Property

    Public ReadOnly Property NumFormat() As System.Globalization.NumberFormatInfo

        Get
            Return m_nfi
        End Get
    End Property
End Module

Public Class DangerousGood
    Public IDNumber As String
    Public MaterialName As String
    Public SmallIsolateI As String
    Public SmallIsolateM As String
    Public SmallDayProtectI As String
    Public SmallDayProtectM As String
    Public SmallNightProtectI As String
    Public SmallNightProtectM As String
    Public LargeIsolateI As String
    Public LargeIsolateM As String
    Public LargeDayProtectI As String
    Public LargeDayProtectM As String
    Public LargeNightProtectI As String
    Public LargeNightProtectM As String
End Class
