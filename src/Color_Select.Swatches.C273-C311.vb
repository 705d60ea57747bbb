' Declares thirty-nine Button fields, C273 through C311, on the COLOR_SELECT window so that other
' parts of this partial class can reach them and handle their events.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class COLOR_SELECT
    Inherits Window

    ''' <summary>
    ''' WithEvents lets any method of the partial class attach to these buttons with a Handles
    ''' clause; assigning a new Button to a field moves those handlers to it, and while a field is
    ''' Nothing no handler runs.
    ''' </summary>
    Friend WithEvents C273 As Button
    Friend WithEvents C274 As Button
    Friend WithEvents C275 As Button
    Friend WithEvents C276 As Button
    Friend WithEvents C277 As Button
    Friend WithEvents C278 As Button
    Friend WithEvents C279 As Button
    Friend WithEvents C280 As Button
    Friend WithEvents C281 As Button
    Friend WithEvents C282 As Button
    Friend WithEvents C283 As Button
    Friend WithEvents C284 As Button
    Friend WithEvents C285 As Button
    Friend WithEvents C286 As Button
    Friend WithEvents C287 As Button
    Friend WithEvents C288 As Button
    Friend WithEvents C289 As Button
    Friend WithEvents C290 As Button
    Friend WithEvents C291 As Button
    Friend WithEvents C292 As Button
    Friend WithEvents C293 As Button
    Friend WithEvents C294 As Button
    Friend WithEvents C295 As Button
    Friend WithEvents C296 As Button
    Friend WithEvents C297 As Button
    Friend WithEvents C298 As Button
    Friend WithEvents C299 As Button
    Friend WithEvents C300 As Button
    Friend WithEvents C301 As Button
    Friend WithEvents C302 As Button
    Friend WithEvents C303 As Button
    Friend WithEvents C304 As Button
    Friend WithEvents C305 As Button
    Friend WithEvents C306 As Button
    Friend WithEvents C307 As Button
    Friend WithEvents C308 As Button
    Friend WithEvents C309 As Button
    Friend WithEvents C310 As Button
    ''' <summary>
    ''' Friend access exposes each button to all code in the same assembly, not only to this window.
    ''' </summary>
    Friend WithEvents C311 As Button
End Class
