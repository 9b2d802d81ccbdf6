Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Security.Cryptography.X509Certificates
Imports VB = Microsoft.VisualBasic
Partial Public Class frmCyvibex
    Inherits System.Windows.Forms.Form


#Region "Menustrip5"


#End Region

End Class
