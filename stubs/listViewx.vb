Namespace xListView

    ''' <summary>
    ''' Stand-in for the outside list control used by the plugins form: a plain ListView.
    ''' </summary>
    Public Class listViewx
        Inherits System.Windows.Forms.ListView
    End Class

End Namespace
