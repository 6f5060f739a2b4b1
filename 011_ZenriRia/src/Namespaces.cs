// Namespaces that the files import but whose classes they do not use; declared so the imports stand.
namespace ZenriRia.BaseForm { }
namespace ZenriRia.BaseConfig { }
namespace ZenriRia.Class { }
namespace ZenriRia.SecurityManager { }
namespace ZenriRia.Reports { }
namespace ZenriRia.DistributionSystem.Financial { }
namespace ZenriRia.DistributionSystem.Reports.Operation { }
namespace IDM.Classes.Datasets { }
namespace IDM.Classes.BizServices { }
namespace DB { }
namespace Proc { }
namespace JMPUB.Global { }
