Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window
    
    ''' <summary>
    ''' Declared WithEvents, so any method of the class whose Handles clause names this field is
    ''' bound to whatever Button the field holds at the moment; assigning another Button moves those
    ''' handlers to it, and assigning Nothing detaches them. The class is Partial, so these 39
    ''' fields join the rest of COLOR_SELECT when compiled.
    ''' </summary>
    Friend WithEvents C156 As System.Windows.Controls.Button
    
    Friend WithEvents C157 As System.Windows.Controls.Button
    
    Friend WithEvents C158 As System.Windows.Controls.Button
    
    Friend WithEvents C159 As System.Windows.Controls.Button
    
    Friend WithEvents C160 As System.Windows.Controls.Button
    
    Friend WithEvents C161 As System.Windows.Controls.Button
    
    Friend WithEvents C162 As System.Windows.Controls.Button
    
    Friend WithEvents C163 As System.Windows.Controls.Button
    
    Friend WithEvents C164 As System.Windows.Controls.Button
    
    Friend WithEvents C165 As System.Windows.Controls.Button
    
    Friend WithEvents C166 As System.Windows.Controls.Button
    
    Friend WithEvents C167 As System.Windows.Controls.Button
    
    Friend WithEvents C168 As System.Windows.Controls.Button
    
    Friend WithEvents C169 As System.Windows.Controls.Button
    
    Friend WithEvents C170 As System.Windows.Controls.Button
    
    Friend WithEvents C171 As System.Windows.Controls.Button
    
    Friend WithEvents C172 As System.Windows.Controls.Button
    
    Friend WithEvents C173 As System.Windows.Controls.Button
    
    Friend WithEvents C174 As System.Windows.Controls.Button
    
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace this field, and such a
    ''' replacement rewires its WithEvents handlers just as an assignment inside the class would.
    ''' </summary>
    Friend WithEvents C175 As System.Windows.Controls.Button
    
    Friend WithEvents C176 As System.Windows.Controls.Button
    
    Friend WithEvents C177 As System.Windows.Controls.Button
    
    Friend WithEvents C178 As System.Windows.Controls.Button
    
    Friend WithEvents C179 As System.Windows.Controls.Button
    
    Friend WithEvents C180 As System.Windows.Controls.Button
    
    Friend WithEvents C181 As System.Windows.Controls.Button
    
    Friend WithEvents C182 As System.Windows.Controls.Button
    
    Friend WithEvents C183 As System.Windows.Controls.Button
    
    Friend WithEvents C184 As System.Windows.Controls.Button
    
    Friend WithEvents C185 As System.Windows.Controls.Button
    
    Friend WithEvents C186 As System.Windows.Controls.Button
    
    Friend WithEvents C187 As System.Windows.Controls.Button
    
    Friend WithEvents C188 As System.Windows.Controls.Button
    
    Friend WithEvents C189 As System.Windows.Controls.Button
    
    Friend WithEvents C190 As System.Windows.Controls.Button
    
    Friend WithEvents C191 As System.Windows.Controls.Button
    
    Friend WithEvents C192 As System.Windows.Controls.Button
    
    Friend WithEvents C193 As System.Windows.Controls.Button
    
    ''' <summary>
    ''' Like every field above, this one holds Nothing until a Button is assigned, and until then no
    ''' handler bound through it can run.
    ''' </summary>
    Friend WithEvents C194 As System.Windows.Controls.Button
    
End Class
