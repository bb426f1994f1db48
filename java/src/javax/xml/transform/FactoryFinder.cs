/*
 * Holds a cached Java class handle for javax/xml/transform/FactoryFinder and lets C# wrap existing
 * Java references to it; no Java methods or constructors are looked up.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.xml.transform
{
    internal unsafe class FactoryFinder : java.lang.Object
    {
        private readonly static JClass clazz;

        static FactoryFinder()
        {
            clazz = JClass.ForName("javax/xml/transform/FactoryFinder");
        }

        protected FactoryFinder(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public FactoryFinder(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
