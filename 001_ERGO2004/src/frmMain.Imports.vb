#Region " Imports "

Imports TDGApplicationRules
Imports System.Windows
Imports System.Drawing.Printing
Imports ZalveNex.TDGTextBox
Imports TDGUtilities
Imports TDGData

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
