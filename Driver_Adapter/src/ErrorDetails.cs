/*
 * Loads product entries from Language/ENG/NewErrors.xml under a given folder into a bindable list,
 * creating one Product for each PRODUCT element under the MESSAGES root.
 */
using System.ComponentModel;
using System.IO;
using System.Xml.Linq;
using log4net;

namespace Driver_Adapter
{
    public class ErrorDetails
    {
        private readonly BindingList<Product> m_Products = new BindingList<Product>();

        public ErrorDetails(string Location)
        {
            string XMLFileName = Path.Combine(Location, "Language", "ENG", "NewErrors.xml");
            // A missing file makes construction fail with FileNotFoundException, so no instance
            // ever exists with an empty list.
            if (!File.Exists(XMLFileName))
            {
                throw (new FileNotFoundException("File not found", XMLFileName));
            }
            XDocument xmlDoc = XDocument.Load(XMLFileName);
            foreach (XElement eProduct in xmlDoc.Elements("MESSAGES").Elements("PRODUCT"))
            {
                m_Products.Add(new Product(eProduct));
            }
        }

        public BindingList<Product> Products => m_Products;
    }
}
