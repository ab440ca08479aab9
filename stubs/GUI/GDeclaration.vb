' Stand-in for the GUI library's declarations (not the real library): the enums its callers name.
Namespace GUI.GDeclaration

    ' Numbers of the global texts in the GUI catalogue (Message\GMGUI.txt, group 1). Names that
    ' callers use for one same text share one number.
    Public Enum EGGUIDglobalMessages
        EcmdCancel = 4
        EG_GUI_Dglobal_CANCEL = 4
        EMMGCANCEL = 4
        EGCancel = 4
        GM003 = 4

        EcmdOK = 5
        EG_GUI_Dglobal_OK = 5
        EMMGVALIDATE = 5
        GM002 = 5
        EOK = 5

        EGClose = 6
        EGRMClose = 6
        EGMclose = 6
        EGLBERR = 6

        EGCode = 9
        EGRMCode = 9
        EMMGCODE = 9

        EGDescription = 10
        EGRMLabel = 10
        EMMGLABEL = 10

        EGNew = 11
        EGRMNew = 11
        EcmdNew = 11

        EGDelete = 12
        EGRMDelete = 12
        EcmdDel = 12
        EcmdDelete = 12

        EGOpen = 13
        EGRMOpen = 13
        EcmdOpen = 13

        EGPrint = 14
        EGRMPrint = 14
        EcmdPrint = 14
        EMMGEOTPRINT = 14

        EcmdRefresh = 15
        EGLBREFRESH = 15
        EcmdReset = 16
        EcmdFilter = 17
        ETrue = 18
        EFalse = 19
        EGLBCOMPANY = 20
        EMMGPARTNERTYPE = 21
        EMMGCARACTERISTIC = 22
        EMMGADD = 23
        EMMGREMOVE = 24
        EMMGMODIFY = 25
        EMMGSAVE_AS = 26
        EGMMbld_pub_no = 27
        EMMGPUBLISH = 28
        ECmdLoad = 29
        ECatalogNotFound = 30
        FndName = 31

        EMMGIDENTIFICATION = 38
    End Enum

    ' Kinds of question boxes; the text of each is in the GUI catalogue, group 2, number = value.
    Public Enum ETypeMessageBox
        EConfirmation = 1
        EQuestionSaving = 2
        EQuestionYesNo = 3
        TYesNoDefaultNo = 4
        TEOK_CANCEL_RET = 5
        EGMBDelete = 6
    End Enum

    ' How a form is shown.
    Public Enum FormDisplayEnum
        FDModeless = 0
        FDModal = 1
    End Enum

    ' Whether a form's data can be edited.
    Public Enum DataActivated
        DAReadOnly = 0
        DAEditable = 1
    End Enum

    ' Outcome of a form.
    Public Enum EResultWF
        RWFCancel = 0
        RWFOK = 1
    End Enum

    ' Context a form opens in.
    Public Enum EContext
        CTXCreate = 0
        CTXModify = 1
    End Enum

End Namespace
