using System.Windows.Forms;

namespace LabelDesigner.UI
{
    /// <summary>
    /// The attribute grid of the property panes.
    /// </summary>
    public class CustomDataGrid : DataGrid
    {
        private ApplicationData m_ApplicationData;

        public void SetApplicationData(ApplicationData data)
        {
            m_ApplicationData = data;
        }
    }
}
