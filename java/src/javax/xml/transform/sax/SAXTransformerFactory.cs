using System;
using Caffeine.Jni;

namespace javax.xml.transform.sax
{
    /// <summary>
    /// Abstract SAX-based factory. It declares the handler and filter creators but forwards no
    /// calls itself.
    /// </summary>
    public abstract class SAXTransformerFactory : TransformerFactory
    {
        private static readonly JClass clazz;

        /// <summary>
        /// These handles are resolved but never read here; without a concrete subclass to use them,
        /// they cannot be called.
        /// </summary>
        private static readonly JMethod newTransformerHandler_mid0;
        private static readonly JMethod newTransformerHandler_mid1;
        private static readonly JMethod newTransformerHandler_mid2;
        private static readonly JMethod newTemplatesHandler_mid3;

		private static readonly JMethod newXMLFilter_mid4;
		private static readonly JMethod newXMLFilter_mid5;

		/// Creates a new instance of subclass of SAXTransformerFactory.
		protected SAXTransformerFactory(JConstructor ctr, params Object[] args) : base(ctr, args){}

/// Copy constructor. Calls the copy constructor of the base type.
public SAXTransformerFactory(JObject other) : base(other){}

        /// The Java type the class represents.
        public static JClass JClass {
            get { return clazz; }
        }

		/// Calls the Java method.
		public abstract TransformerHandler newTransformerHandler(); // ()Ljavax/xml/transform/sax/TransformerHandler;
		/// Calls the Java method.
		public abstract TransformerHandler newTransformerHandler(Templates arg0); // (Ljavax/xml/transform/Templates;)Ljavax/xml/transform/sax/TransformerHandler;
		/// Calls the Java method.
		public abstract TransformerHandler newTransformerHandler(Source arg0); // (Ljavax/xml/transform/Source;)Ljavax/xml/transform/sax/TransformerHandler;
		/// Calls the Java method.
		public abstract TemplatesHandler newTemplatesHandler(); // ()Ljavax/xml/transform/sax/TemplatesHandler;

		/// Calls the Java method.
		public abstract org.xml.sax.XMLFilter newXMLFilter(Templates arg0); // (Ljavax/xml/transform/Templates;)Lorg/xml/sax/XMLFilter;
		/// Calls the Java method.
		public abstract org.xml.sax.XMLFilter newXMLFilter(Source arg0); // (Ljavax/xml/transform/Source;)Lorg/xml/sax/XMLFilter;

		
		/// <summary>
		/// The SAX class is looked up separately from the TransformerFactory base, whose own static
		/// constructor still runs.
		/// </summary>
		static SAXTransformerFactory() {
			clazz = JClass.ForName("javax/xml/transform/sax/SAXTransformerFactory");
		
		

		

			// Three newTransformerHandler overloads share one name and are told apart only by
			// their argument type in the signature.
			newTransformerHandler_mid0 = clazz.GetMethod("newTransformerHandler", "()Ljavax/xml/transform/sax/TransformerHandler;");
			newTransformerHandler_mid1 = clazz.GetMethod("newTransformerHandler", "(Ljavax/xml/transform/Templates;)Ljavax/xml/transform/sax/TransformerHandler;");
			newTransformerHandler_mid2 = clazz.GetMethod("newTransformerHandler", "(Ljavax/xml/transform/Source;)Ljavax/xml/transform/sax/TransformerHandler;");
			newTemplatesHandler_mid3 = clazz.GetMethod("newTemplatesHandler", "()Ljavax/xml/transform/sax/TemplatesHandler;");
			newXMLFilter_mid4 = clazz.GetMethod("newXMLFilter", "(Ljavax/xml/transform/Templates;)Lorg/xml/sax/XMLFilter;");
			newXMLFilter_mid5 = clazz.GetMethod("newXMLFilter", "(Ljavax/xml/transform/Source;)Lorg/xml/sax/XMLFilter;");
		

		}
    }
}
