' Declares, inside the form class, a one-member log message enumeration and a set of delegate
' types. Most pair a Control passed by reference with a String or Double value. The rest are
' callbacks taking text, two Doubles, a ToolStripButton, or ZedGraph context-menu arguments. Only
' the types are defined here, and nothing in this code creates or invokes them.
Imports System

Partial Public Class frmPrireto
    Inherits Form

    Delegate Sub TextMsg(ByVal text As String)

    Public Enum LogMsgType
        ''' <summary>
        ''' The enum's only member is error, with value 0, which is also the value of an unassigned
        ''' LogMsgType variable.
        ''' </summary>
        [error] = 0
    End Enum

    Public Delegate Sub setTextCallBack(ByVal [text] As String)
    ''' <summary>
    ''' Because ctl is ByRef, a method matching this signature can replace the caller's Control
    ''' reference, not just change the control.
    ''' </summary>
    Private Delegate Sub EnableControlTextInvoker(ByRef ctl As Control, ByVal [text] As [String])
    Private Delegate Sub SetControlTextInvoker(ByRef ctl As Control, ByVal [text] As [String])
    Private Delegate Sub DisableControlTextInvoker(ByRef ctl As Control, ByVal [text] As [String])

    ''' <summary>
    ''' Despite its name, text here is a Double, so a matching method receives a number rather than
    ''' a string.
    ''' </summary>
    Private Delegate Sub EnableControlNumericTextInvoker(ByRef ctl As Control, ByVal [text] As [Double])
    Private Delegate Sub DisableControlNumericTextInvoker(ByRef ctl As Control, ByVal [text] As [Double])
    Private Delegate Sub SetControlNumericTextInvoker(ByRef ctl As Control, ByVal [text] As [Double])
    Private Delegate Sub SetControlAnalogTextInvoker(ByRef ctl As Control, ByVal [text] As [String])
    Private Delegate Sub SetLablelControlTextInvoker(ByRef ctl As Control, ByVal test As [String])
    Private Delegate Sub EnableComboControlTextInvoker(ByRef ctl As Control, ByVal [text] As [String])
    Delegate Sub Cmb_DevLst(ByVal text As String)
    Private Delegate Sub SetControlTextInvoker_rev1(ByRef ctl As Control, ByVal [text] As [String])
    Public Delegate Sub SetTempTextCallback3(ByVal [text] As String)
    Public Delegate Sub SetTempTextCallback4(ByVal [text] As Double, ByVal [text1] As Double)
    Public Delegate Sub SetButtCallback(ByVal Button As ToolStripButton)


    Public Delegate Sub ContextMenuBuilderEventHandler(ByVal control As ZedGraph.ZedGraphControl, ByVal menuStrip As ContextMenuStrip, ByVal mousePt As Microsoft.Office.Interop.Excel.Point, ByVal objState As ZedGraph.ZedGraphControl.ContextMenuObjectState)

End Class
