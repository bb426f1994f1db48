/*
 * Gives the SQLXML wrapper its behavior. The static constructor resolves each interface method
 * once. Each instance method then calls its handle through JNI with this wrapper as the target.
 * Any returned reference is wrapped in the matching C# wrapper type. Getters return the value as a
 * String, Source, Reader or InputStream. setString passes a value in. The other setters return a
 * Writer, OutputStream or Result for the caller to write into.
 */
using Caffeine.Jni;

namespace java.sql
{
    public sealed partial class SQLXMLJNIImpl
    {
        private static readonly JMethod getString_mid0, getSource_mid1, getCharacterStream_mid2, setCharacterStream_mid3, setResult_mid4, free_mid5, getBinaryStream_mid6, setBinaryStream_mid7, setString_mid8;

        static SQLXMLJNIImpl()
        {
            // The interface java/sql/SQLXML is looked up rather than a concrete class, so these
            // handles apply to whatever class the wrapped object belongs to.
            clazz = JClass.ForName("java/sql/SQLXML");
            getString_mid0 = clazz.GetMethod("getString", "()Ljava/lang/String;");
            getSource_mid1 = clazz.GetMethod("getSource", "(Ljava/lang/Class;)Ljavax/xml/transform/Source;");
            getCharacterStream_mid2 = clazz.GetMethod("getCharacterStream", "()Ljava/io/Reader;");
            // By its signature, setCharacterStream takes no argument and returns a Writer.
            // setBinaryStream likewise returns an OutputStream, and setResult returns a Result.
            setCharacterStream_mid3 = clazz.GetMethod("setCharacterStream", "()Ljava/io/Writer;");
            setResult_mid4 = clazz.GetMethod("setResult", "(Ljava/lang/Class;)Ljavax/xml/transform/Result;");
            free_mid5 = clazz.GetMethod("free", "()V");
            getBinaryStream_mid6 = clazz.GetMethod("getBinaryStream", "()Ljava/io/InputStream;");
            setBinaryStream_mid7 = clazz.GetMethod("setBinaryStream", "()Ljava/io/OutputStream;");
            setString_mid8 = clazz.GetMethod("setString", "(Ljava/lang/String;)V");
        }

        public java.lang.String getString()
        {
            // CallObject returns a raw reference, which is wrapped in the java.lang.String wrapper
            // rather than converted to a .NET string.
            var res = new java.lang.String(getString_mid0.CallObject(this));
            return res;
        }

        public javax.xml.transform.Source getSource(java.lang.Class arg0)
        {
            // Only the Source interface type is known for the result, so it is wrapped in
            // SourceJNIImpl. The Class argument is passed to Java unchanged.
            var res = new javax.xml.transform.SourceJNIImpl(getSource_mid1.CallObject(this, arg0));
            return res;
        }

        public java.io.Reader getCharacterStream()
        {
            var res = new java.io.ReaderJNIImpl(getCharacterStream_mid2.CallObject(this));
            return res;
        }

        public java.io.Writer setCharacterStream()
        {
            var res = new java.io.WriterJNIImpl(setCharacterStream_mid3.CallObject(this));
            return res;
        }

        public javax.xml.transform.Result setResult(java.lang.Class arg0)
        {
            var res = new javax.xml.transform.ResultJNIImpl(setResult_mid4.CallObject(this, arg0));
            return res;
        }

        public void free()
        {
            free_mid5.CallVoid(this);
        }

        public java.io.InputStream getBinaryStream()
        {
            var res = new java.io.InputStreamJNIImpl(getBinaryStream_mid6.CallObject(this));
            return res;
        }

        public java.io.OutputStream setBinaryStream()
        {
            var res = new java.io.OutputStreamJNIImpl(setBinaryStream_mid7.CallObject(this));
            return res;
        }

        public void setString(java.lang.String arg0)
        {
            // The string wrapper is passed as the single Java argument.
            setString_mid8.CallVoid(this, arg0);
        }
    }
}
