' Declares, in this part of the form class, the delegate signatures and the log-message enum that
' the form's other parts can use. It holds no fields and runs no code, so only these signatures
' matter here.
Option Explicit On
Imports ZedGraph
Imports MSExcel = Microsoft.Office.Interop.Excel

Partial Public Class allInPrireToNew
    Inherits System.Windows.Forms.Form

#Region ""


    Public Delegate Sub SetButtCallback(ByVal Button As ToolStripButton)
    Public Delegate Sub TextMsg(ByVal text As String)

    Public Delegate Sub setTextCallBack(ByVal text As String)
    Public Delegate Sub SetTempTextCallback3(ByVal text As String)
    ''' <summary>
    ''' Both parameters are Doubles despite their text names, so a matching method must take two
    ''' numbers rather than strings.
    ''' </summary>
    Public Delegate Sub SetTempTextCallback4(ByVal text As Double, ByVal text1 As Double)

#End Region

#Region " Global Variables Delarations  "



    Public Delegate Sub Cmb_DevLst(ByVal text As String)


    ''' <summary>
    ''' Each invoker passes the control ByRef, so a target method may reassign the caller's control
    ''' variable. The groups differ by whether the second argument is a String or a Double.
    ''' </summary>
    Private Delegate Sub SetControlTextInvoker(ByRef ctl As Control, ByVal text As String)
    Private Delegate Sub SetControlTextInvoker_rev1(ByRef ctl As Control, ByVal text As String)
    Private Delegate Sub EnableControlTextInvoker(ByRef ctl As Control, ByVal text As String)
    Private Delegate Sub EnableComboControlTextInvoker(ByRef ctl As Control, ByVal text As String)
    Private Delegate Sub DisableControlTextInvoker(ByRef ctl As Control, ByVal text As String)
    Private Delegate Sub SetControlNumericTextInvoker(ByRef ctl As Control, ByVal text As Double)
    Private Delegate Sub EnableControlNumericTextInvoker(ByRef ctl As Control, ByVal text As Double)
    Private Delegate Sub DisableControlNumericTextInvoker(ByRef ctl As Control, ByVal text As Double)
    Private Delegate Sub SetControlAnalogTextInvoker(ByRef ctl As Control, ByVal text As String)
    Private Delegate Sub SetLablelControlTextInvoker(ByRef ctl As Control, ByVal test As String)

    ''' <summary>
    ''' The mouse point's type comes from the Excel interop alias imported above, not from
    ''' System.Drawing.
    ''' </summary>
    Public Delegate Sub ContextMenuBuilderEventHandler(ByVal control As ZedGraph.ZedGraphControl, ByVal menuStrip As ContextMenuStrip, ByVal mousePt As MSExcel.Point, ByVal objState As ZedGraph.ZedGraphControl.ContextMenuObjectState)

#End Region

#Region ""
    ''' <summary>
    ''' The brackets let the keyword Error serve as a member name. As the only member, it has value
    ''' 0.
    ''' </summary>
    Public Enum LogMsgType
        [error]

    End Enum

#End Region

End Class
