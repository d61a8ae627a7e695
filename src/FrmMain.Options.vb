Option Explicit On 
Option Strict On
Imports Microsoft

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

End Class
