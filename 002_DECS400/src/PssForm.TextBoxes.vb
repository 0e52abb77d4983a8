Imports System.Drawing.Printing
Imports System.Xml.XPath
Imports System.Xml.Xsl
Imports ZedGraph
Imports CalnoVex
Imports DECS400.Tuning
Imports DECS400.OpCodes
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraTab

Partial Public Class PssForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text boxes are Public while labels and links are Friend, so code outside this assembly can
    ''' read or overwrite a setting's text directly. Narrowing a text box to Friend breaks any such
    ''' caller.
    ''' </summary>
    Public WithEvents TextBox32 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each field is declared WithEvents with no initializer, so it holds Nothing until a TextBox
    ''' is assigned to it, and reading Text or any other member before then raises
    ''' NullReferenceException.
    ''' </summary>
    Public WithEvents TextBox30 As System.Windows.Forms.TextBox
    Public WithEvents TextBox31 As System.Windows.Forms.TextBox
    Public WithEvents TextBox28 As System.Windows.Forms.TextBox
    Public WithEvents TextBox29 As System.Windows.Forms.TextBox
    Public WithEvents TextBox26 As System.Windows.Forms.TextBox
    Public WithEvents TextBox27 As System.Windows.Forms.TextBox
    Public WithEvents TextBox22 As System.Windows.Forms.TextBox
    Public WithEvents TextBox25 As System.Windows.Forms.TextBox
    Public WithEvents TextBox23 As System.Windows.Forms.TextBox
    Public WithEvents TextBox24 As System.Windows.Forms.TextBox
    Public WithEvents TextBox54 As System.Windows.Forms.TextBox
    Public WithEvents TextBox55 As System.Windows.Forms.TextBox
    Public WithEvents TextBox56 As System.Windows.Forms.TextBox
    Public WithEvents TextBox57 As System.Windows.Forms.TextBox
    Public WithEvents TextBox58 As System.Windows.Forms.TextBox
    Public WithEvents TextBox59 As System.Windows.Forms.TextBox
    Public WithEvents TextBox60 As System.Windows.Forms.TextBox
    Public WithEvents TextBox61 As System.Windows.Forms.TextBox
    Public WithEvents TextBox62 As System.Windows.Forms.TextBox
    Public WithEvents TextBox63 As System.Windows.Forms.TextBox
    Public WithEvents TextBox64 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different TextBox to one of them moves
    ''' every handler bound with a Handles clause to the new instance, and assigning Nothing
    ''' detaches those handlers, so a replacement box keeps its handlers only when it is assigned
    ''' through the field.
    ''' </summary>
    Public WithEvents TextBox65 As System.Windows.Forms.TextBox
    Public WithEvents TextBox66 As System.Windows.Forms.TextBox
    Public WithEvents TextBox67 As System.Windows.Forms.TextBox
    Public WithEvents TextBox68 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The order of declaration and the blank-line groups have no effect on tab order or on-screen
    ''' placement, which come from each control's own properties such as TabIndex and Location.
    ''' </summary>
    Public WithEvents TextBox69 As System.Windows.Forms.TextBox
    Public WithEvents TextBox70 As System.Windows.Forms.TextBox
    Public WithEvents TextBox71 As System.Windows.Forms.TextBox
    Public WithEvents TextBox72 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The numeric suffixes are neither sorted nor continuous, since TextBox3 follows TextBox72
    ''' here, so a field's position in this list says nothing about its number.
    ''' </summary>
    Public WithEvents TextBox3 As System.Windows.Forms.TextBox
    Public WithEvents TextBox35 As System.Windows.Forms.TextBox
    Public WithEvents TextBox36 As System.Windows.Forms.TextBox
    Public WithEvents TextBox37 As System.Windows.Forms.TextBox
    Public WithEvents TextBox38 As System.Windows.Forms.TextBox
    Public WithEvents TextBox39 As System.Windows.Forms.TextBox
    Public WithEvents TextBox40 As System.Windows.Forms.TextBox
    Public WithEvents TextBox41 As System.Windows.Forms.TextBox
    Public WithEvents TextBox42 As System.Windows.Forms.TextBox
    Public WithEvents TextBox43 As System.Windows.Forms.TextBox
    Public WithEvents TextBox44 As System.Windows.Forms.TextBox
    Public WithEvents TextBox45 As System.Windows.Forms.TextBox
    Public WithEvents TextBox46 As System.Windows.Forms.TextBox
    Public WithEvents TextBox47 As System.Windows.Forms.TextBox
    Public WithEvents TextBox48 As System.Windows.Forms.TextBox
    Public WithEvents TextBox49 As System.Windows.Forms.TextBox
    Public WithEvents TextBox50 As System.Windows.Forms.TextBox
End Class
