/*
 * Builds one product's driver-error catalogue from an XML element. The constructor takes the name
 * from the productname attribute and turns each MESSAGE child into a ProductError. Get then finds
 * an entry by its numeric code.
 */
using System;
using System.Linq;
using System.Xml.Linq;
using System.ComponentModel;

namespace Driver_Adapter
{
    /// <summary>
    /// Container class for errors from ProductID.xml for driver errors
    /// </summary>
    public class Product
    {
        private readonly string m_Name;
        private readonly BindingList<ProductError> m_Errors = new BindingList<ProductError>();
        public Product(XElement ProductXML)
        {
            m_Name = ProductXML.Attribute("productname").Value;
            foreach (XElement x in ProductXML.Elements("MESSAGE"))
            {
                // Code must be present and parse as an integer, otherwise the constructor throws;
                // a missing Text or LongDescription becomes an empty string.
                m_Errors.Add(new ProductError(
                    Convert.ToInt32(x.Attribute("Code").Value),
                    x.Attribute("Text") == null ? "" : x.Attribute("Text").Value,
                    x.Attribute("LongDescription") == null ? "" : x.Attribute("LongDescription").Value));
            }
        }
        public string Name { get { return this.m_Name; } }
        public BindingList<ProductError> Errors { get { return this.m_Errors; } }
        public ProductError Get(int ErrorCode)
        {
            // Returns the first entry whose ID equals the code, or null when none matches; entries
            // that repeat a code are never returned.
            return Errors.Where((ProductError err) => { return err.ID == ErrorCode; }).FirstOrDefault();
        }
    }
}
