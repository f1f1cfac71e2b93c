Option Strict Off
Option Explicit On
Imports TDGData

''' <summary>
''' Shows the About window: on Load it reads the assembly version, then fills the caption, the
''' title, version and text labels and the close button in the language held by main.Language,
''' replacing the text the designer code loaded from resources.
''' </summary>
Public Class frmAbout
    Private m_language As String
    ''' <summary>
    ''' Set in frmAbout_Load before setLanguage runs, because setLanguage builds the version label
    ''' from it.
    ''' </summary>
    Private m_appVersion As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs after InitializeComponent, so it overrides the StartPosition value the designer
        ' code read from the resource file.
        Me.StartPosition = FormStartPosition.CenterScreen

    End Sub

    ''' <summary>
    ''' Load fires before the form is first shown, so the labels already hold the translated text
    ''' when the window appears.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'obtain the version of the software to display
        m_appVersion = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        m_appVersion = Mid(m_appVersion, 1, 3)

        'Determine which language to use for the User Interface
        setLanguage()

    End Sub

    ''' <summary>
    ''' The button's only job is to close this window.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks every visible string by matching main.Language against exact lowercase keys; Select
    ''' Case compares strings case-sensitively here. If no key matches, the caption and button keep
    ''' their designer text, and the three label values stay Nothing, which clears the labels.
    ''' </summary>
    Private Sub setLanguage()
        ' Declared without values; each Case branch assigns all three before the labels are set
        ' below.
        Dim strAbout, title, version As String

        Select Case main.Language
            Case "english"

                ' The window caption and the title label use the same text.
                Me.Text = "About SELVAZA ERGO 2004"

                title = "About SELVAZA ERGO 2004"
                ' The result reads like "Version 1.0", using the three-character value cut in
                ' frmAbout_Load.
                version = "Version " & m_appVersion

                ' Paragraphs are separated by two vbCrLf pairs, which leaves a blank line between
                ' them in the multi-line label.
                strAbout = "This product is a software version of the 2004 Emergency Response Guidebook." & vbCrLf & vbCrLf
                strAbout &= "Project leaders: Alex Martin, Jordan Lee" & vbCrLf
                strAbout &= "Programming and design: Sam Taylor" & vbCrLf & vbCrLf

                strAbout &= "This software, supporting the 2004 Emergency Response Guidebook, "
                strAbout &= "is subject to copyright by Her Majesty the Queen in Right of Canada, 2005, as presented by "
                strAbout &= "the Minister of Transport." & vbCrLf & vbCrLf
                strAbout &= "This software may be used to access and view the ERG2004 data without further permission from the Minister of Transport, but it may not be used for any other purpose without written permission from the Minister of Transport." & vbCrLf & vbCrLf
                ' Both operands are strings, so += appends exactly as &= does on the lines above.
                strAbout += "To the best of our knowledge, ERGO 2004 Version 1.0 is problem free and relies strictly on the information contained in the 2004 Emergency Response Guidebook (ERG2004).  However, given the nature of computer hardware and software, it is not intended to replace the Guidebook.  During emergency situations, information provided by ERGO, such as the individual Emergency Response Guides, initial isolation and protective action distances, TIH gases generated from contact with water, should be verified to insure that it corresponds to the ERG2004 except where errata have been published for the Guidebook."

                ' Only the button text changes per language; its size and position come from the
                ' designer resources.
                btnClose.Text = "Close"

            ' The key has no accent, so the value in main.Language must be spelled the same way to
            ' select French.
            Case "francais"

                Me.Text = "Au sujet de SELVAZA ERGO 2004"

                title = "Au sujet de SELVAZA ERGO 2004"
                version = "Version " & m_appVersion

                strAbout = "Ce logiciel est une version électronique du Guide des Mesures d'Urgence 2004." & vbCrLf & vbCrLf
                strAbout &= "Chefs de projet:  Alex Martin, Jordan Lee" & vbCrLf
                strAbout &= "Programmation et graphisme:  Sam Taylor" & vbCrLf & vbCrLf

                strAbout &= "Ce logiciel, conforme à la version 2004 du Guide des Mesures d'Urgence, "
                strAbout &= "est assujetti aux droits d'auteur par Sa Majesté la Reine en Droit du Canada, 2005, telle que représentée "
                strAbout &= "par le Ministre des Transports." & vbCrLf & vbCrLf
                strAbout &= "Ce logiciel peut être utilisé afin d'accéder et de consulter les données du GMU2004 sans permission additionnelle du Ministre des Transports mais ne peut être utilisé pour toute autre fin sans l'accord écrit du Ministre des Transports." & vbCrLf & vbCrLf
                strAbout += "À notre connaissance, ERGO 2004 Version 1.0 est dépourvu d'erreur.  Le logiciel a strictement été produit à partir de l'information contenue dans le Guide des mesures d'urgence 2004 (GMU2004).  Toutefois, étant donné la nature des composantes électroniques des ordinateurs et des logiciels, ERGO n'a pas la prétention de remplacer le Guide imprimé.  En situation d'urgence, l'information générée par ERGO, telle que les guides de mesures d'urgence, les distances d'isolation initiales et d’activités de protection, et les gaz toxiques générés lors de déversement dans l'eau, devrait être vérifiée afin de s'assurer qu'il y ait concordance avec le GMU2004, sauf lorsque des errata ont été publiés pour le GMU2004."
                btnClose.Text = "Fermer"

            ' The key has no accent or tilde, so the value in main.Language must be spelled the
            ' same way to select Spanish.
            Case "espanol"

                Me.Text = "Acerca de la SELVAZA ERGO 2004"

                title = "Acerca de la SELVAZA ERGO 2004"
                ' The Spanish label uses an accented "Versión" but the same version number as the
                ' other branches.
                version = "Versión " & m_appVersion

                strAbout = "Este producto es una versión electrónica de la Guía de Respuesta en Caso de Emergencia 2004." & vbCrLf & vbCrLf
                strAbout &= "Líderes del proyecto:  Alex Martin, Jordan Lee" & vbCrLf
                strAbout &= "Programador y diseñador gráphico:  Sam Taylor" & vbCrLf & vbCrLf

                strAbout &= "Este programa, contiene la Guía de Respuesta en Caso de Emergencia 2004, está sujeto a los derechos reservados de su Majestad la Reina en Derecho de Canadá, 2005, como fuera presentado por el Ministro de Transporte." & vbCrLf & vbCrLf
                strAbout &= "Este software puede ser utilizado para consultar la GRE2004 sin permiso del Ministro de Transporte, pero no puede ser usado para ningún otro propósito, sin permiso por escrito del Ministro de Transporte." & vbCrLf & vbCrLf
                strAbout += "Para nuestro mejor conocimiento, ERGO 2004 Versión 1.0 es un programa libre de problemas y cuenta estrictamente con la información contenida en la Guía de Respuesta en Caso de Emergencia 2004 (GRE2004). Sin embargo, dada la naturaleza del software y hardware de la computadora, este programa no pretende reemplazar al libro Guía. Durante situaciones de emergencia, la información proporcionada por ERGO, en Las Guías individuales de respuesta a emergencia, la Tabla de distancias de aislamiento inicial y acción protectra, La lista de materiales reactivos al agua que producen gases tóxicos, debe verificarse para asegurarse que corresponden a la GRE2004, excepto cuando fuera publicada una 'fe de errata' para la Guía."
                btnClose.Text = "Cerrar"

        End Select

        'set the "about" information
        lblTitle.Text = title
        ' The labels are assigned once after the Select, so every branch only prepares the strings
        ' and all languages share this step.
        lblVersion.Text = version
        lblAbout.Text = strAbout

    End Sub

End Class
