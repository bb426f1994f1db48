using System.Drawing;
using System.Windows.Forms;

namespace KeyboardDesigner.UI.Renderer
{
    /// <summary>The designer's tool strip colours: the system's professional colours.</summary>
    internal class KDColorTable : ProfessionalColorTable
    {
        private static readonly KDColorTable _instance = new KDColorTable();

        public static KDColorTable Instance { get { return _instance; } }
    }

    /// <summary>The one renderer shared by the designer's menus and tool strips.</summary>
    internal class KDToolStripRenderer : ToolStripProfessionalRenderer
    {
        private static KDToolStripRenderer _instance;

        private KDToolStripRenderer() : base(KDColorTable.Instance)
        {
            RoundedEdges = false;
        }

        public static KDToolStripRenderer GetInstance()
        {
            return _instance ?? (_instance = new KDToolStripRenderer());
        }
    }
}
