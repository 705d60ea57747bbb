' Declares thirty-nine Button fields, C234 through C272, on a partial Window class, so that every
' other partial declaration of the class shares them and any Handles clause in the class can bind
' to them.
Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window

    ''' <summary>
    ''' Each field is declared WithEvents, so Visual Basic attaches any method marked Handles for it
    ''' whenever the field is assigned and detaches it when the field is reassigned or set to
    ''' Nothing. While a field holds Nothing, no handler runs for it.
    ''' </summary>
    Friend WithEvents C234 As System.Windows.Controls.Button
    Friend WithEvents C235 As System.Windows.Controls.Button
    Friend WithEvents C236 As System.Windows.Controls.Button
    Friend WithEvents C237 As System.Windows.Controls.Button
    Friend WithEvents C238 As System.Windows.Controls.Button
    Friend WithEvents C239 As System.Windows.Controls.Button
    Friend WithEvents C240 As System.Windows.Controls.Button
    ''' <summary>
    ''' Friend scope lets code anywhere in the same assembly read or replace these buttons, and
    ''' replacing one moves its Handles-bound handlers to the new instance.
    ''' </summary>
    Friend WithEvents C241 As System.Windows.Controls.Button
    Friend WithEvents C242 As System.Windows.Controls.Button
    Friend WithEvents C243 As System.Windows.Controls.Button
    Friend WithEvents C244 As System.Windows.Controls.Button
    Friend WithEvents C245 As System.Windows.Controls.Button
    Friend WithEvents C246 As System.Windows.Controls.Button
    Friend WithEvents C247 As System.Windows.Controls.Button
    Friend WithEvents C248 As System.Windows.Controls.Button
    Friend WithEvents C249 As System.Windows.Controls.Button
    Friend WithEvents C250 As System.Windows.Controls.Button
    Friend WithEvents C251 As System.Windows.Controls.Button
    Friend WithEvents C252 As System.Windows.Controls.Button
    Friend WithEvents C253 As System.Windows.Controls.Button
    Friend WithEvents C254 As System.Windows.Controls.Button
    Friend WithEvents C255 As System.Windows.Controls.Button
    Friend WithEvents C256 As System.Windows.Controls.Button
    Friend WithEvents C257 As System.Windows.Controls.Button
    Friend WithEvents C258 As System.Windows.Controls.Button
    Friend WithEvents C259 As System.Windows.Controls.Button
    Friend WithEvents C260 As System.Windows.Controls.Button
    Friend WithEvents C261 As System.Windows.Controls.Button
    Friend WithEvents C262 As System.Windows.Controls.Button
    Friend WithEvents C263 As System.Windows.Controls.Button
    Friend WithEvents C264 As System.Windows.Controls.Button
    Friend WithEvents C265 As System.Windows.Controls.Button
    Friend WithEvents C266 As System.Windows.Controls.Button
    Friend WithEvents C267 As System.Windows.Controls.Button
    Friend WithEvents C268 As System.Windows.Controls.Button
    Friend WithEvents C269 As System.Windows.Controls.Button
    Friend WithEvents C270 As System.Windows.Controls.Button
    Friend WithEvents C271 As System.Windows.Controls.Button
    ''' <summary>
    ''' The fields run without gaps from C234 to C272; a new button needs the same WithEvents
    ''' declaration before a Handles clause can name it.
    ''' </summary>
    Friend WithEvents C272 As System.Windows.Controls.Button

End Class
