using System;
using System.Reflection;
using System.Runtime.Serialization;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// This class is a serialization binder designed to bind a formatted type (such as an object serialized to Soap/Binary/Json)
    /// to an in memory Type using the supplied assembly name and the assembly containing the named type
    /// The class is a singleton and is used to overcome issues with versioning when reading the resultined serialized
    /// objects
    /// </summary>
    internal sealed class ConflictResolutionBinder : SerializationBinder
    {
        private ConflictResolutionBinder() { }
        private static readonly Object _lockObj = new Object();
        private static ConflictResolutionBinder _instance;

        /// <summary>
        /// This method creates and returns a singleton instance of this 
        /// conflict resolution binder
        /// </summary>
        /// <returns></returns>
        public static ConflictResolutionBinder GetBinder()
        {
            // The lock keeps two threads from creating separate instances on first use.
            lock (_lockObj)
            {
                if (_instance == null)
                {
                    _instance = new ConflictResolutionBinder();
                }
                return _instance;
            }
        }

        /// <summary>
        /// This method is an override of the base bind to type method
        /// it takes the assemblyName and typename raw strings as specified by the serializer
        /// and, ignoring the version information of the assembly name, looks for a loaded assembly
        /// with the same simple name and returns the named type from it.
        /// If the type is not found in that assembly the type is resolved by its name alone.
        /// </summary>
        /// <param name="assemblyName">The name of the assembly where the type was formerly named</param>
        /// <param name="typeName">The new name of the object we are reading into</param>
        /// <returns>The type of the new object we are reading into or null if we do not know about the type</returns>
        public override Type BindToType(string assemblyName, string typeName)
        {
            Type typeToDeserialize = null;
            // The full name is split on commas and only the first part, the simple name, is
            // compared; version, culture and key token are ignored.
            String[] assemblyNameParts = assemblyName.Split(",".ToCharArray());

            //the simple name of the assembly
            String nameSpace = assemblyNameParts[0];

            //Get the assemblies loaded into the appdomain
            Assembly[] assemblies = AppDomain.CurrentDomain.GetAssemblies();

            //go through the assemblies searching for the one specified
            foreach (Assembly assembly in assemblies)
            {
                //if we have the correct one and it is not null then we have found the 
                // correct assembly
                if ( (assembly.FullName != null) && 
                    (assembly.FullName.Split(",".ToCharArray())[0] == nameSpace))
                {
                    //Load type
                    typeToDeserialize = assembly.GetType(typeName) ?? Type.GetType(typeName);
                    // Only the first loaded assembly with a matching simple name is tried; if none
                    // matches, null is returned and the serializer applies its own resolution.
                    break;
                }
            }
            return typeToDeserialize;
        }
    }
}
