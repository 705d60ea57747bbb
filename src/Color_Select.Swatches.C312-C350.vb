Option Strict Off
Option Explicit On

Partial Class COLOR_SELECT
    Inherits System.Windows.Window
    
    ''' <summary>
    ''' Each of the 39 fields from here to the end is a Friend WithEvents Button, so any other code
    ''' in the assembly can read or replace it. Until one is assigned it holds Nothing and raises no
    ''' events.
    ''' </summary>
    Friend WithEvents C312 As System.Windows.Controls.Button
    
    Friend WithEvents C313 As System.Windows.Controls.Button
    
    Friend WithEvents C314 As System.Windows.Controls.Button
    
    Friend WithEvents C315 As System.Windows.Controls.Button
    
    Friend WithEvents C316 As System.Windows.Controls.Button
    
    Friend WithEvents C317 As System.Windows.Controls.Button
    
    Friend WithEvents C318 As System.Windows.Controls.Button
    
    Friend WithEvents C319 As System.Windows.Controls.Button
    
    Friend WithEvents C320 As System.Windows.Controls.Button
    
    Friend WithEvents C321 As System.Windows.Controls.Button
    
    Friend WithEvents C322 As System.Windows.Controls.Button
    
    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a new Button to one moves its
    ''' Handles-bound handlers: Visual Basic detaches them from the old instance and attaches them
    ''' to the new one.
    ''' </summary>
    Friend WithEvents C323 As System.Windows.Controls.Button
    
    Friend WithEvents C324 As System.Windows.Controls.Button
    
    Friend WithEvents C325 As System.Windows.Controls.Button
    
    Friend WithEvents C326 As System.Windows.Controls.Button
    
    Friend WithEvents C327 As System.Windows.Controls.Button
    
    Friend WithEvents C328 As System.Windows.Controls.Button
    
    Friend WithEvents C329 As System.Windows.Controls.Button
    
    Friend WithEvents C330 As System.Windows.Controls.Button
    
    Friend WithEvents C331 As System.Windows.Controls.Button
    
    Friend WithEvents C332 As System.Windows.Controls.Button
    
    ''' <summary>
    ''' Setting one of these fields to Nothing detaches its Handles-bound handlers, so clicks on the
    ''' button it held stop reaching this class.
    ''' </summary>
    Friend WithEvents C333 As System.Windows.Controls.Button
    
    Friend WithEvents C334 As System.Windows.Controls.Button
    
    Friend WithEvents C335 As System.Windows.Controls.Button
    
    Friend WithEvents C336 As System.Windows.Controls.Button
    
    Friend WithEvents C337 As System.Windows.Controls.Button
    
    Friend WithEvents C338 As System.Windows.Controls.Button
    
    Friend WithEvents C339 As System.Windows.Controls.Button
    
    Friend WithEvents C340 As System.Windows.Controls.Button
    
    Friend WithEvents C341 As System.Windows.Controls.Button
    
    Friend WithEvents C342 As System.Windows.Controls.Button
    
    Friend WithEvents C343 As System.Windows.Controls.Button
    
    Friend WithEvents C344 As System.Windows.Controls.Button
    
    Friend WithEvents C345 As System.Windows.Controls.Button
    
    Friend WithEvents C346 As System.Windows.Controls.Button
    
    Friend WithEvents C347 As System.Windows.Controls.Button
    
    Friend WithEvents C348 As System.Windows.Controls.Button
    
    Friend WithEvents C349 As System.Windows.Controls.Button
    
    ''' <summary>
    ''' A Handles clause can only name a field declared WithEvents, so any button added beyond this
    ''' run needs its own declaration of this form.
    ''' </summary>
    Friend WithEvents C350 As System.Windows.Controls.Button
    
End Class
