Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports C1.C1PrintDocument
Imports C1.C1PrintDocument.Grid
Imports VB = Microsoft.VisualBasic
Imports System.Math

Namespace gw
Partial Public Class frmGWUtilities
	Inherits System.Windows.Forms.Form
End Class
End Namespace
