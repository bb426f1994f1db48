/*
 * Lets C# call a Java object that implements SQLData, the interface for mapping a user-defined SQL
 * type. getSQLTypeName reports the type name, readSQL fills the object from an SQLInput stream,
 * and writeSQL writes it to an SQLOutput stream.
 */
using global::Caffeine.Jni;

namespace java.sql {
    public sealed class SQLDataJNIImpl : java.lang.Object, SQLData {
        private static readonly JClass clazz;
        private static readonly JMethod getSQLTypeName_mid0;
        private static readonly JMethod readSQL_mid1;
        private static readonly JMethod writeSQL_mid2;
        static SQLDataJNIImpl() {
            clazz = JClass.ForName("java/sql/SQLData");
            getSQLTypeName_mid0 = clazz.GetMethod("getSQLTypeName", "()Ljava/lang/String;");
            readSQL_mid1 = clazz.GetMethod("readSQL", "(Ljava/sql/SQLInput;Ljava/lang/String;)V");
            writeSQL_mid2 = clazz.GetMethod("writeSQL", "(Ljava/sql/SQLOutput;)V");
        }

        public SQLDataJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass {get{return clazz;}}

        public java.lang.String getSQLTypeName() {
            java.lang.String __fresult = new java.lang.String(getSQLTypeName_mid0.CallObject(this));
            return __fresult;
        }

        /// <summary>
        /// arg1 is the SQL type name that travels with the input stream; the call returns nothing
        /// and fills the Java object in place.
        /// </summary>
        public void readSQL(SQLInput arg0, java.lang.String arg1) {
            readSQL_mid1.CallVoid(this, arg0, arg1);
            return;
        }

        public void writeSQL(SQLOutput arg0) {
            writeSQL_mid2.CallVoid(this, arg0);
            return;
        }
    }
}
