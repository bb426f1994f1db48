// Namespaces that LabelDesignerForm.Designer.cs and LabelDesignerForm.3.cs import but whose
// types live elsewhere; declared so that the imports resolve.
namespace LabelDesigner.Controls { }
namespace LabelDesigner.Data { }
namespace LabelDesigner.Fields { }
namespace Commands { }
#if NO_DATABASE009
// 009_Database is not referenced yet (see LabelDesigner.csproj).
namespace Database { }
#endif
// Imported by LabelDesignerForm.3.cs, which uses none of its types.
namespace DevExpress.XtraEditors.DXErrorProvider { }
