' Declares fields for a Windows Forms form: nine text-box grid columns, three buttons and one
' StdFun helper object created along with the form.
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_21_Results
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets code in the same assembly reach these columns and lets Handles
    ''' clauses attach to their events; nothing here assigns them, so each stays Nothing until set.
    ''' </summary>
    Friend WithEvents M7LDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents M9SIZEDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents M9SPDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents M9LDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONCSLABDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONCFLOORDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONCWALLSDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONCTOTALDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REINFDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' With WithEvents, any handler bound by a Handles clause is moved to the new button whenever
    ''' the field is reassigned.
    ''' </summary>
    Friend WithEvents btn_LoadRating As System.Windows.Forms.Button
    Friend WithEvents btn_ShortRatingReport As System.Windows.Forms.Button
    Friend WithEvents btn_LongRatingReport As System.Windows.Forms.Button

    ''' <summary>
    ''' A class-level Dim is Private, and its initializer runs during construction, so each form
    ''' instance gets its own StdFun.
    ''' </summary>
    Dim MyStdFun As New StdFun

End Class
