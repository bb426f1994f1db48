using System;
using System.Collections.Generic;
using System.IO;
using System.Xml.Schema;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// This object represents a keyboard file entry, a keyboard file is an xml file that represents
    /// all the data required for a Keyboard that is supported by Gardevan Telbevio ID6/ID7 scales
    /// </summary>
    [Serializable]
    internal class KeyboardEntry : AbstractObject
    {
        //the type of scale this keyboard file is for (8plus, ID5, ID6 etc)
        private String _scaleType;
        //the level of hardware this keyboard is for, it's ability to hold customerId's and sku's etc
        private String _version;
        //the keyboard type - ABC is full QWERTY etc
        private String _keyboardType;
        //the variant, variant's just indicate different styles of keyboard for the same type and hardware set
        private String _variant;
        //the file name
        private String _fileName;

        /// <summary>
        /// This method returns a string representation of the file name associated with this
        /// keyboard entry
        /// </summary>
        public String FileName
        {
            get { return _fileName; }
        }

        /// <summary>
        /// This is a string representation for the Keyboard type of this entry like Keypad or ABC
        /// </summary>
        public String KeyboardType
        {
            get { return _keyboardType; }
        }

        /// <summary>
        /// This is a string representation of the scaletype this entry refers to
        /// </summary>
        public String ScaleType
        {
            get { return _scaleType; }
        }

        /// <summary>
        /// This is a string representation of the hardware version this entry refers to
        /// </summary>
        public String Version
        {
            get { return _version; }
        }

        /// <summary>
        /// This is a string representation of the variant this entry refers to
        /// </summary>
        public String Variant
        {
            get
            {
                return _variant;
            }
        }

        /// <summary>
        /// This constructor initializes a new instance of the <see cref="KeyboardEntry"/> class,
        /// the constructor takes the keyboard properties and will initialize the
        /// name with the concatenation of the scale type version, keyboard type and variant properties
        /// Note they keys for this entry will be made up of the ScaleType,Keyboard Type, version and variant properties
        /// which musty be unique
        /// </summary>
        /// <param name="scaleType">The type of scale this keyboard is for (8plus, ID5, ID6 etc)</param>
        /// <param name="version">The hardware version this keyboard is for  it's ability to hold customerId's and sku's etc</param>
        /// <param name="keyboardType">The keyboard type - ABC is full QWERTY etc</param>
        /// <param name="variant">The variant of keyboard this entry represents</param>
        /// <param name="fileName">This file name of the xml keyboard file</param>
        public KeyboardEntry(String scaleType, string version, String keyboardType, String variant, String fileName)
        {
            _scaleType = scaleType;
            _version = version;
            _keyboardType = keyboardType;
            _variant = variant;
            _fileName = fileName;
            // The order here is scale type, keyboard type, version, variant, which differs from
            // the constructor parameter order; GetEntry must join in this same order.
            Name = scaleType + keyboardType + version + variant;
        }

        /// <summary>
        /// This method is called from the inherited dispose method and disposes
        /// of this entries unmanaged resources and then calls the Dispose method
        /// on the base using the bool state of it's disposing variable
        /// </summary>
        /// <param name="disposing">The state of this entry's disposition same as base</param>
        protected override void Dispose(bool disposing)
        {
            // Clearing the fields makes the entry's properties return null after disposal.
            _fileName = null;
            _keyboardType = null;
            _scaleType = null;
            _variant = null;
            _version = null;
            base.Dispose(disposing);
        }
    }

    /// <summary>
    /// This class is a collection of Keyboard Entry objects, it represents all keyboard xml files within the Capability directory
    /// The user can get all keyboards matching a specific criterion by calling 'GetTypes',GetVersions'
    /// 'GetVariants' and 'GetAllScaleTypes' depending on their current choice in the KD
    /// </summary>
    [Serializable]
    internal class KeyboardEntryCollection : AbstractCollection<KeyboardEntry>
    {

        public void AddEntry(string scaleType, string version, string keyboardType, string variant, string fileName)
        {
            
            try
            {
                // A KDException from Add, such as a repeated name, is dropped, so a later file
                // matching an existing entry is ignored.
                Add(new KeyboardEntry(scaleType, version, keyboardType, variant, fileName));
            }
            catch (KDException) { }
        }


        /// <summary>
        /// This method returns a list of Scale types that are available in the
        /// System for use in the Keyboard designer
        /// </summary>
        /// <returns>A list of string representations of the scaletypes available</returns>
        public List<string> GetAllScaleTypes()
        {
            List<String> versions = new List<string>();
            foreach (KeyboardEntry entry in this)
            {
                // Scale types are returned in first-seen order without repeats.
                if (versions.Contains(entry.ScaleType) || versions.Contains(entry.ScaleType))
                {
                    continue;
                }
                else
                {
                    versions.Add(entry.ScaleType);
                }
            }
            return versions;
        }
        /// <summary>
        /// This method returns a list of Versions that are available for the supplied scale type
        /// Version is a string representation of a level of hardware for the scale, e.g. 'EXPRESS' or 'MULTIUSE'
        /// This version defines what functionality the scale also has
        /// </summary>
        /// <param name="scaleType">The type of scale to return versions for.
        /// This is also a string representation of the scale e.g. '8plus','ID5' 'ID6' etc</param>
        /// <returns>A list of string representations of version available</returns>
        public List<string> GetVersions(String scaleType)
        {
            List<String> versions = new List<string>();
            foreach (KeyboardEntry entry in this)
            {
                if (entry.ScaleType == scaleType && !versions.Contains(entry.Version))
                {
                    versions.Add(entry.Version);
                }
            }
            return versions;
        }

        /// <summary>
        /// This method returns a list of keyboard types that are available with the
        /// supplied parameters
        /// </summary>
        /// <param name="scaleType">The type of scale to return keyboards for as a string 
        /// representation e.g. '8plus','ID5' 'ID6' etc</param>
        /// <param name="version">The version of the desired type as a string representation, this defines what functionality the scale
        /// has and is a string representation of the levle e.g. 'EXPRESS' for sku only and 'MULTIUSE' for customerId's and skus</param>
        /// <returns>A list of string representations of the available keyboard types within the supplied criteria</returns>
        public List<String> GetTypes(String scaleType, String version)
        {
            List<String> types = new List<string>();
            foreach (KeyboardEntry entry in this)
            {
                if (entry.ScaleType == scaleType && entry.Version == version && !types.Contains(entry.KeyboardType))
                {
                    types.Add(entry.KeyboardType);
                }
            }
            return types;
        }

        /// <summary>
        /// This method will return a list of keyboard variants available within the criteria that has been passed to it
        /// Variants show the different design ideas of keyboards all of a particular range, so using a set of scaleType, version and keyboardtype
        /// The variant described what design for that combination is being used
        /// </summary>
        /// <param name="scaleType">The type of scale to return keyboards for as a string representation e.g. '8plus','ID5' 'ID6' etc</param>
        /// <param name="version">The version of the desired type as a string representation, this defines what functionality the scale
        /// has and is a string representation of the levle e.g. 'EXPRESS' for sku only and 'MULTIUSE' for customerId's and skus</param>
        /// <param name="keyboardType">The keyboard type to search for, as a string representation e.g. 'ABC' for full keyboards etc</param>
        /// <returns>A list of string representations of the variants available within the supplied criteria</returns>
        public List<String> GetVariants(String scaleType, String version, String keyboardType)
        {
            List<String> types = new List<string>();
            foreach (KeyboardEntry entry in this)
            {
                if (entry.ScaleType == scaleType
                    && entry.Version == version
                    && entry.KeyboardType == keyboardType
                    && !types.Contains(entry.Variant))
                {
                    types.Add(entry.Variant);
                }
            }
            return types;
        }

        /// <summary>
        /// This static method will populate a collection of KeyboardEntry objects
        /// with the Capability xml files that can be found in the Capability folder from the designer's path
        /// This method is really just a helper to enable a quick way to generate all keyboard xml files available
        /// </summary>
        /// <returns>A collection of KeyboardEntry objects populated from the Capability folder</returns>
        public static KeyboardEntryCollection GetAllModals()
        {
            KeyboardEntryCollection entries = new KeyboardEntryCollection();


            // Only XML files directly in the Capabilities folder are read; subfolders are not
            // searched.
            string[] files = Directory.GetFiles(Utils.GetPath(PathDir.CAPABILITY),
                "*.xml", SearchOption.TopDirectoryOnly);

            foreach (String fileName in files)
            {
                entries.AddEntry(fileName);
            }

            return entries;
        }

        /// <summary>
        /// This method returns a specific keyboard entry object from the collection
        /// based on it's passed key associations
        /// This method should be utilized by returning the variant type, hardware levl and keyboard sizing in
        /// String form from the collection, these are reurned using the GetVariant,GetVersion and GetTypes methods available on this object
        /// By using the selected choices from the user these choices will alo be able to return the scaleType and the keyboard will map
        ///  uniquely to one of it's XML counterparts which is the objects functionality
        /// </summary>
        /// <param name="scaleType">The key representing the type of scale to return</param>
        /// <param name="version">The key representing the version</param>
        /// <param name="keyboardType">The key representing the keyboard type</param>
        /// <param name="variant">The key representing the variant type</param>
        /// <returns>The keyboard entry matching the supplied criteria, if no match found then NULL is returned</returns>
        public KeyboardEntry GetEntry(String scaleType, string version, String keyboardType, String variant)
        {
            // The key order must match the Name built in the KeyboardEntry constructor.
            return this[scaleType + keyboardType + version + variant];
        }
        
        /// <summary>
        /// This method parses the keyboard file name according to the naming convention used to save the file 
        /// and populates the correct fields as a keyboard entry object within the collection
        /// e.g. it checks the passed file name and uses the underscore delimiter to find the key entries
        /// the first entry up to the delimited is the type, the next till the next delimiter is the keyboard type, followed by the
        /// version number, and finally any text before the dot xml is the variant
        /// </summary>
        /// <param name="fileName">The file name to parse</param>
        public void AddEntry(String fileName)
        {
            String scaleType;
            String version;
            String keyboardType;
            String variant = String.Empty;
           
            // e.g. "ID6_ABC_EXPRESS_Blue.xml" gives scale type "ID6", keyboard type "ABC", version
            // "EXPRESS" and variant "Blue".
            String name = Utils.FilterFileName(fileName).Replace(".xml", String.Empty);
            if (name.IndexOf("_", StringComparison.CurrentCultureIgnoreCase) > -1)
            {
                scaleType = name.Substring(0, name.IndexOf("_", StringComparison.CurrentCultureIgnoreCase));
                // Replace removes every occurrence of the prefix text, not only the leading one,
                // so a part repeated later in the name is also removed.
                name = name.Replace(scaleType + "_", String.Empty);
            }
            else
            {
                scaleType = name;
            }
            if (name.IndexOf("_", StringComparison.CurrentCultureIgnoreCase) > -1)
            {
                keyboardType = name.Substring(0, name.IndexOf("_", StringComparison.CurrentCultureIgnoreCase));
                name = name.Replace(keyboardType + "_", String.Empty);
            }
            else
            {
                keyboardType = name;
            }
            if (name.IndexOf("_", StringComparison.CurrentCultureIgnoreCase) > -1)
            {
                version = name.Substring(0, name.IndexOf("_", StringComparison.CurrentCultureIgnoreCase));
                name = name.Replace(version + "_", String.Empty);
            }
            else
            {
                // With no further underscore the rest becomes the version, and the variant below
                // is then the same text, e.g. "ID6_ABC_EXPRESS" gives version and variant both
                // "EXPRESS".
                version = name;
            }

            if (name.Length > 0)
            {
                variant = name;
            }
            // Names lacking a scale type or version are skipped and no entry is added.
            if (scaleType.Length >= 1 && version.Length >= 1)
            {
                AddEntry(scaleType, version,keyboardType, variant, fileName);
            }
            
        }
    }
}
