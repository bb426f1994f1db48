// Namespaces that LabelDesignerForm.Designer.cs and LabelDesignerForm.CreateAndSave.cs import but whose
// types live elsewhere; declared so that the imports resolve.
namespace LabelDesigner.Controls { }
namespace LabelDesigner.Data { }
namespace LabelDesigner.Fields { }
namespace Commands { }
