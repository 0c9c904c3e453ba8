Imports System.Threading
Imports System.Security.AccessControl
Imports AxSHDocVw
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports System.Security
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
