' Declares the designer-side half of a Windows Forms dialog: the controls it holds, its disposal,
' and a few private state fields. The buttons, text boxes, check boxes, radio buttons and two tree
' views are declared WithEvents, so handlers elsewhere in the partial class can attach to them
' through Handles clauses. Disposal releases the designer's component container before the base
' form cleans up. The private fields after the controls start at their type defaults until other
' code of the class sets them.
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's cleanup run even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone. The Nothing check covers a form whose designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal runs last, after the owned components are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes each assignment to these fields detach handlers from the old control and
    ''' attach them to the new one, so replacing a control keeps its Handles clauses working.
    ''' </summary>
    Friend WithEvents btnUpAgenda As System.Windows.Forms.Button
    Friend WithEvents txtTheme As System.Windows.Forms.TextBox
    Friend WithEvents btnNewNodeAgenda As System.Windows.Forms.Button
    Friend WithEvents btnDeleteNodeAgenda As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnNewAgenda As System.Windows.Forms.Button
    Friend WithEvents btnLoadAgenda As System.Windows.Forms.Button
    Friend WithEvents btnSaveAgenda As System.Windows.Forms.Button
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents nudStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTitleAgenda As System.Windows.Forms.TextBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTopicsAgenda As System.Windows.Forms.CheckBox
    Friend WithEvents btnUpdateAgenda As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnCreateAgenda As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDuration As System.Windows.Forms.RadioButton
    Friend WithEvents rdo12h As System.Windows.Forms.RadioButton
    Friend WithEvents rdo24h As System.Windows.Forms.RadioButton
    Friend WithEvents chkLocation As System.Windows.Forms.CheckBox
    Friend WithEvents chkTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkResponsible As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This form declares two separate tree views, TreeView1 and TreeView2. Code that works on
    ''' nodes must use the right one.
    ''' </summary>
    Friend WithEvents TreeView2 As System.Windows.Forms.TreeView
    Friend WithEvents tabOutline As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnNewNode As System.Windows.Forms.Button
    Friend WithEvents txtChapter As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteNode As System.Windows.Forms.Button
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSaveOutline As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPagesNumber As System.Windows.Forms.CheckBox
    Friend WithEvents chkNumbering As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTopics As System.Windows.Forms.CheckBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCreateOutline As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its txt prefix, txtEnd is a Label, so users cannot edit it. Code can only set its
    ''' Text.
    ''' </summary>
    Friend WithEvents txtEnd As System.Windows.Forms.Label

    ''' <summary>
    ''' These fields are not set here. The Integer starts at 0 and the Booleans start at False.
    ''' </summary>
    Private mSlidePosition As Integer
    Private checkOutline As Boolean, checkAgenda As Boolean
    Private checkPreviousOutline As Boolean, checkPreviousAgenda As Boolean
    ''' <summary>
    ''' xmlDummy stays Nothing until assigned, so any member access before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private xmlDummy As XmlDocument

    ''' <summary>
    ''' valueDuration starts at 0. The three time strings start as Nothing, not empty strings.
    ''' </summary>
    Private valueDuration As Long
    Private tempTimeStart, tempTimeEnd, timeDuration As String

End Class
