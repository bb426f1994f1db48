/*
 * Exposes a Java JDBC Blob through JNI so .NET code can read, search, write and truncate its
 * bytes. The static constructor resolves each interface method once by name and descriptor, which
 * tells apart overloads such as the two position and two setBytes methods. Each instance method
 * then forwards its arguments through the matching cached ID. Byte arrays come back through
 * JByteArray.Elements, and streams are wrapped in the concrete InputStreamJNIImpl and
 * OutputStreamJNIImpl classes.
 */
using Caffeine.Jni;
using java.io;

namespace java.sql 
{    
    sealed public class BlobJNIImpl : java.lang.Object, Blob    
    {
        static readonly JClass clazz;
        static readonly JMethod getBytes_mid0;
        static readonly JMethod length_mid1;
        static readonly JMethod position_mid2;
        static readonly JMethod position_mid3;
        static readonly JMethod truncate_mid4;
        static readonly JMethod setBytes_mid5;
        static readonly JMethod setBytes_mid6;
        static readonly JMethod free_mid7;
        static readonly JMethod getBinaryStream_mid8;
        static readonly JMethod getBinaryStream_mid9;
        static readonly JMethod setBinaryStream_mid10;
        static BlobJNIImpl()
        {
            clazz = JClass.ForName("java/sql/Blob");
            getBytes_mid0 = clazz.GetMethod("getBytes", "(JI)[B");
            length_mid1 = clazz.GetMethod("length", "()J");
            position_mid2 = clazz.GetMethod("position", "([BJ)J");
            position_mid3 = clazz.GetMethod("position", "(Ljava/sql/Blob;J)J");
            truncate_mid4 = clazz.GetMethod("truncate", "(J)V");
            setBytes_mid5 = clazz.GetMethod("setBytes", "(J[BII)I");
            setBytes_mid6 = clazz.GetMethod("setBytes", "(J[B)I");
            free_mid7 = clazz.GetMethod("free", "()V");
            getBinaryStream_mid8 = clazz.GetMethod("getBinaryStream", "(JJ)Ljava/io/InputStream;");
            getBinaryStream_mid9 = clazz.GetMethod("getBinaryStream", "()Ljava/io/InputStream;");
            setBinaryStream_mid10 = clazz.GetMethod("setBinaryStream", "(J)Ljava/io/OutputStream;");
        }
        /// <summary>
        /// The only constructor adopts an existing Java Blob reference; no Java Blob is created
        /// here.
        /// </summary>
        public BlobJNIImpl(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        /// <summary>
        /// Per JDBC, positions start at 1, so getBytes(1, 4) asks for the first four bytes and
        /// getBytes(3, 2) asks for the third and fourth.
        /// </summary>
        public byte[] getBytes(long arg0, int arg1)
        {
            JByteArray retVal = new JByteArray(getBytes_mid0.CallObject(this, arg0, arg1));
            return ((byte[])(retVal.Elements));
        }
        public long length()
        {
            long retVal = length_mid1.CallLong(this);
            return retVal;
        }
        /// <summary>
        /// Finds where pattern arg0 occurs at or after 1-based position arg1. Per JDBC, the result
        /// is -1 when the pattern is absent.
        /// </summary>
        public long position(byte[] arg0, long arg1)
        {
            BlobJNIImpl local = this;
            long retVal;
            retVal = position_mid2.CallLong(local, arg0, arg1);
            return retVal;
        }
        public long position(Blob arg0, long arg1)
        {
            BlobJNIImpl local = this;
            long retVal;
            retVal = position_mid3.CallLong(local, arg0, arg1);
            return retVal;
        }
        public void truncate(long arg0)
        {
            truncate_mid4.CallVoid(this, arg0);
        }
        /// <summary>
        /// Copies arg3 bytes of arg1, starting at array index arg2, into the blob at 1-based
        /// position arg0. For example, setBytes(1, data, 2, 3) writes data[2], data[3] and data[4]
        /// as blob bytes 1 to 3. Returns the number of bytes written.
        /// </summary>
        public int setBytes(long arg0, byte[] arg1, int arg2, int arg3)
        {
            BlobJNIImpl local = this;
            int retVal;
            retVal = setBytes_mid5.CallInt(local, arg0, arg1, arg2, arg3);
            return retVal;
        }
        public int setBytes(long arg0, byte[] arg1)
        {
            BlobJNIImpl local = this;
            int retVal;
            retVal = setBytes_mid6.CallInt(local, arg0, arg1);
            return retVal;
        }
        /// <summary>
        /// Per JDBC, this releases the Java Blob's resources, and later calls through this wrapper
        /// then fail on the Java side.
        /// </summary>
        public void free()
        {
            free_mid7.CallVoid(this);
        }
        /// <summary>
        /// Reads arg1 bytes starting at 1-based position arg0.
        /// </summary>
        public InputStream getBinaryStream(long arg0, long arg1)
        {
            BlobJNIImpl local = this;
            InputStreamJNIImpl retVal;
            retVal = new InputStreamJNIImpl(getBinaryStream_mid8.CallObject(local, arg0, arg1));
            return retVal;
        }
        public InputStream getBinaryStream()
        {
            InputStreamJNIImpl retVal = new InputStreamJNIImpl(getBinaryStream_mid9.CallObject(this));
            return retVal;
        }
        public OutputStream setBinaryStream(long arg0)
        {
            BlobJNIImpl local = this;
            OutputStreamJNIImpl retVal;
            retVal = new OutputStreamJNIImpl(setBinaryStream_mid10.CallObject(local, arg0));
            return retVal;
        }
    }
}
