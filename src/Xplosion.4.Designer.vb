Partial Class Xplosion
    Inherits System.Windows.Forms.Form

    Friend WithEvents RowLabel1 As System.Windows.Forms.Label
    Friend WithEvents RowLabel2 As System.Windows.Forms.Label
    Friend WithEvents RowLabel3 As System.Windows.Forms.Label
    Friend WithEvents RowLabel4 As System.Windows.Forms.Label
    Friend WithEvents RowLabel5 As System.Windows.Forms.Label
    Friend WithEvents RowLabel6 As System.Windows.Forms.Label
    Friend WithEvents RowLabel7 As System.Windows.Forms.Label
    Friend WithEvents RowLabel8 As System.Windows.Forms.Label
    Friend WithEvents ColumnLabelA As System.Windows.Forms.Label
    Friend WithEvents ColumnLabelB As System.Windows.Forms.Label
    Friend WithEvents ColumnLabelC As System.Windows.Forms.Label
    Friend WithEvents ColumnLabelD As System.Windows.Forms.Label
    Friend WithEvents ColumnLabelE As System.Windows.Forms.Label
    Friend WithEvents ColumnLabelF As System.Windows.Forms.Label
    Friend WithEvents ColumnLabelG As System.Windows.Forms.Label
    Friend WithEvents ColumnLabelH As System.Windows.Forms.Label

End Class
