''' <summary>
''' Process-wide shared instances. GGUIDTA.Init or InitForMonitoring assigns them, so they stay
''' Nothing until one of those runs.
''' </summary>
Module GGlobal

  Public GBasicGBGlobal_definst As GBasic.GBGlobal
  Public GUIGUIGlobal_definst As GUI.GUIGlobal
  Public GGPLApplication_definst As GPLApplication.GGPLApplication
  Public GDataGDGlobal_definst As GData.GDGlobal
  Public GDeviceGDevGlobal_definst As GDevice.GDevGlobal
  Public GSafeGSGlobal_definst As GSafe.GSGlobal
  Public GSDControlGSDGlobal_definst As GSDControl.GSDGlobal

  Public MyGGCardSystem As GGCardSystem.GCSGlobal
  
  Public MMessage As GBasic.GMMessage
  Public MHelp As GBasic.GMHelp

  Public DTAVersion As String

  Public Config As GBasic.GConfig
End Module
