Imports System.Drawing.Drawing2D
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProfile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that are not controls, such as image lists, tooltips and dialogs. Disposing
    ''' the container disposes every component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txt330 As System.Windows.Forms.TextBox
    Friend WithEvents lbl309 As System.Windows.Forms.Label
    Friend WithEvents lbl308 As System.Windows.Forms.Label
    Friend WithEvents lbl307 As System.Windows.Forms.Label
    Friend WithEvents lbl306 As System.Windows.Forms.Label
    Friend WithEvents lbl305 As System.Windows.Forms.Label
    Friend WithEvents lbl304 As System.Windows.Forms.Label
    Friend WithEvents lbl322 As System.Windows.Forms.Label
    Friend WithEvents txt329 As System.Windows.Forms.TextBox
    Friend WithEvents txt328 As System.Windows.Forms.TextBox
    Friend WithEvents txt326 As System.Windows.Forms.TextBox
    Friend WithEvents txt325 As System.Windows.Forms.TextBox
    Friend WithEvents txt324 As System.Windows.Forms.TextBox
    Friend WithEvents txt323 As System.Windows.Forms.TextBox
    Friend WithEvents txt322 As System.Windows.Forms.TextBox
    Friend WithEvents txt321 As System.Windows.Forms.TextBox
    Friend WithEvents txt320 As System.Windows.Forms.TextBox
    Friend WithEvents lbl321 As System.Windows.Forms.Label
    Friend WithEvents lbl320 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvwProfProp As System.Windows.Forms.ListView
    Friend WithEvents lvwProfCap As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lboxProfList As System.Windows.Forms.ListBox

    Private InitializingDGV As Boolean
    ''' <summary>
    ''' An Integer, unlike the Boolean above, so it can hold more than two states; it starts at 0.
    ''' </summary>
    Private MouseDownStage As Integer
    ''' <summary>
    ''' Uses PointF, so coordinates are single-precision floats. StartPoint and LastPoint below use
    ''' the integer Point type, and mixing the two requires a conversion, which for PointF to Point
    ''' truncates or rounds the fractional part.
    ''' </summary>
    Private MouseDownPt As PointF
    Private MouseUpPt As PointF
    ''' <summary>
    ''' A reference type that stays Nothing until assigned, so any drawing through it needs an
    ''' instance set first.
    ''' </summary>
    Private grA As Graphics

    ''' <summary>
    ''' Both variables are Integer from a single declaration and both start at 0. Because 0 is also
    ''' a valid index in a zero-based row or column collection, the default value alone cannot show
    ''' that no position has been recorded.
    ''' </summary>
    Private currentRow, currentColumn As Integer

End Class
