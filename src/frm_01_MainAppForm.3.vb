Imports System
Imports System.Math
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Threading


Partial Public Class frm_01_MainAppForm
    Inherits System.Windows.Forms.Form

#Region " Component Wiring "


#End Region

End Class
