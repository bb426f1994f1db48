// Namespaces that LabelDesignerForm.Designer.cs and LabelDesignerForm.3.cs import but whose
// types live elsewhere; declared so that the imports resolve.
namespace LabelDesigner.Controls { }
namespace LabelDesigner.Data { }
namespace LabelDesigner.Fields { }
namespace Commands { }
