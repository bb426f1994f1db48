/*
 * Writes a TreeView to an indented XML file: a TreeView root, then one node element per tree node
 * carrying its name and text, each child nested inside its parent by WriteNodes calling itself.
 * The writer is closed by the using block.
 */
using System.Windows.Forms;
using System.Xml;

namespace KeyboardDesigner.UI.DockWindows
{
    /// <summary>Writes a tree view's nodes (name and text, nested as in the tree) to an XML file.</summary>
    internal class TreeViewSerializer
    {
        public void SerializeTreeView(TreeView treeView, string fileName)
        {
            using (XmlWriter writer = XmlWriter.Create(fileName, new XmlWriterSettings { Indent = true }))
            {
                writer.WriteStartElement("TreeView");
                WriteNodes(writer, treeView.Nodes);
                writer.WriteEndElement();
            }
        }

        private static void WriteNodes(XmlWriter writer, TreeNodeCollection nodes)
        {
            foreach (TreeNode node in nodes)
            {
                writer.WriteStartElement("node");
                writer.WriteAttributeString("name", node.Name);
                writer.WriteAttributeString("text", node.Text);
                // Recursion goes as deep as the tree does.
                WriteNodes(writer, node.Nodes);
                writer.WriteEndElement();
            }
        }
    }
}
