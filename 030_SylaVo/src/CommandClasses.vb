' The plug-in's command classes: with CommandClass attributes on the assembly the host looks for
' CommandMethod commands in those classes only (CsAcAppUtils is declared in CsAcAppUtils.vb).
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsAcPercement))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsAcPercementEti))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsAcPickSetLineType))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsAcSymLayers))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsAcSymbole))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsDimStyle))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsViewPort))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsSpline))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsWcsText))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.CsSymEtiquette))>
<Assembly: Autodesk.AutoCAD.Runtime.CommandClass(GetType(SylaVo.SelectionTest.PickfirstTestCmds))>
