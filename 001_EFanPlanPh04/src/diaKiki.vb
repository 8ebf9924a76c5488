<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class diaKiki
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer




    ''' <summary>
    ''' These Short fields start at 0 until they are assigned. They hold values from -32768 to
    ''' 32767, and with VB's default overflow checking, arithmetic beyond that range throws an
    ''' OverflowException instead of wrapping.
    ''' </summary>
    Private mintLinkSw As Short

End Class
