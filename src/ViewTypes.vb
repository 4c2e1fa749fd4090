''' <summary>
''' The lists FrmLabView shows: samples sent to other labs, the collections register, the due bills.
''' </summary>
Public Enum LabViewTypes
    OutwordTest
    Collection
    DueBills
End Enum

''' <summary>
''' The views of FrmAccEView: delete an entry, the payment/receipt summary, the group summary.
''' </summary>
Public Enum AccViewType
    DeleteEntry
    PRSummary
    GroupSummary
End Enum
