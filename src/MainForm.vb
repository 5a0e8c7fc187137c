<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'Delegato senza parametri per eseguire codice sul thread della UI con Invoke
    Public Delegate Sub UiCallback()

End Class
