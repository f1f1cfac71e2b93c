Option Strict Off
Option Explicit On 
Imports System.Windows
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Security.AccessControl
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "


#End Region
End Class
