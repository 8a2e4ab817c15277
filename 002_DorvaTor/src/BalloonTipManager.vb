Option Explicit On

Imports DorvaTor.toolTipParentMessages

Public Class BalloonTipManager

    ''' <summary>
    ''' This field is shared and replaced each time tips are initialized, so only the most recently
    ''' created manager is kept.
    ''' </summary>
    Public Shared WithEvents cBTMTipManager As xpBalloonTipManager

    Public Shared Sub ShowBalloonTips(ByRef argCtl As Windows.Forms.Control)
        Dim strCaseBal As String

        strCaseBal = argCtl.Name

        ' Dispatch is by the control's Name. A control named "tabClients" must actually be a
        ' tabClients for the cast to succeed, and any other name shows no tips.
        Select Case strCaseBal
            Case "tabClients"
                InitializeTabClientsBTips(CType(argCtl, tabClients))
            Case Else

        End Select

    End Sub

    Private Shared Sub InitializeTabClientsBTips(ByRef argTab As tabClients)

        ' The manager is attached to frmMain, and each tip is looked up by the control it belongs
        ' to, here the grid.
        cBTMTipManager = New xpBalloonTipManager(frmMain)

        cBTMTipManager.addBalloonTip(argTab.gridMain)

        With cBTMTipManager.balloonTips(argTab.gridMain)
            .title = "Tip"
            .text = "Click here and type a client last name to quickly search for a client."
            .titleIcon = xpBalloonTip.TooltipIcon.Info
            .align = xpBalloonTip.BalloonAlignment.BottomRight
            .useAbsolutePositioning = True
            .centerStem = True
        End With

    End Sub

End Class
