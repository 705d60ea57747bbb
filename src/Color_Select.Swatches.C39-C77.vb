' Holds thirty-nine Button references for a WPF window, each declared WithEvents so that any
' procedure naming one of them in a Handles clause is hooked to that button's events whenever the
' field is assigned, and unhooked from the previous button at that same moment.
Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window

    ''' <summary>
    ''' Like every field here, this starts as Nothing, so no Handles procedure runs for it until a
    ''' Button is stored in it; Friend access lets any code in the same assembly read or replace it.
    ''' </summary>
    Friend WithEvents C39 As System.Windows.Controls.Button

    Friend WithEvents C40 As System.Windows.Controls.Button

    Friend WithEvents C41 As System.Windows.Controls.Button

    Friend WithEvents C42 As System.Windows.Controls.Button

    Friend WithEvents C43 As System.Windows.Controls.Button

    Friend WithEvents C44 As System.Windows.Controls.Button

    Friend WithEvents C45 As System.Windows.Controls.Button

    Friend WithEvents C46 As System.Windows.Controls.Button

    Friend WithEvents C47 As System.Windows.Controls.Button

    Friend WithEvents C48 As System.Windows.Controls.Button

    Friend WithEvents C49 As System.Windows.Controls.Button

    Friend WithEvents C50 As System.Windows.Controls.Button

    Friend WithEvents C51 As System.Windows.Controls.Button

    Friend WithEvents C52 As System.Windows.Controls.Button

    Friend WithEvents C53 As System.Windows.Controls.Button

    Friend WithEvents C54 As System.Windows.Controls.Button

    Friend WithEvents C55 As System.Windows.Controls.Button

    Friend WithEvents C56 As System.Windows.Controls.Button

    ''' <summary>
    ''' Storing a different Button in a WithEvents field moves its handlers to the new control, so
    ''' the old button stops reaching them.
    ''' </summary>
    Friend WithEvents C57 As System.Windows.Controls.Button

    Friend WithEvents C58 As System.Windows.Controls.Button

    Friend WithEvents C59 As System.Windows.Controls.Button

    Friend WithEvents C60 As System.Windows.Controls.Button

    Friend WithEvents C61 As System.Windows.Controls.Button

    Friend WithEvents C62 As System.Windows.Controls.Button

    Friend WithEvents C63 As System.Windows.Controls.Button

    Friend WithEvents C64 As System.Windows.Controls.Button

    Friend WithEvents C65 As System.Windows.Controls.Button

    Friend WithEvents C66 As System.Windows.Controls.Button

    Friend WithEvents C67 As System.Windows.Controls.Button

    Friend WithEvents C68 As System.Windows.Controls.Button

    Friend WithEvents C69 As System.Windows.Controls.Button

    Friend WithEvents C70 As System.Windows.Controls.Button

    Friend WithEvents C71 As System.Windows.Controls.Button

    Friend WithEvents C72 As System.Windows.Controls.Button

    Friend WithEvents C73 As System.Windows.Controls.Button

    Friend WithEvents C74 As System.Windows.Controls.Button

    Friend WithEvents C75 As System.Windows.Controls.Button

    Friend WithEvents C76 As System.Windows.Controls.Button

    ''' <summary>
    ''' Setting this last field, or any other, to Nothing detaches its handlers without removing the
    ''' button itself from the window.
    ''' </summary>
    Friend WithEvents C77 As System.Windows.Controls.Button
End Class
