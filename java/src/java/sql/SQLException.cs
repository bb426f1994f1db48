using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from SQLException.class</summary>
namespace java.sql
{
    ///<summary>An exception that provides information on a database access error or other errors. Each SQLException provides several kinds of information: <ul> <li> a string describing the error. This is used as the Java Exception message, available via the method getMesage. <li> a "SQLstate" string, which follows either the XOPEN SQLstate conventions or the SQL 99 conventions. Use DatabaseMetaData#getSQLStateType to determine the current SQLstate conventions. The values of the SQLState string are described in the appropriate spec. The DatabaseMetaData method getSQLStateType can be used to discover whether the driver returns the XOPEN type or the SQL 99 type. The method getSQLState provides access to this string. <li> an integer error code that is specific to each vendor. Normally this will be the actual error code returned by the underlying database. The method getErrorCode provides access to a value in this field. <li> a chain to a next Exception. This can be used to provide additional error information. <li> the causal relationship, if any for this SQLException. </ul></summary>
    public class SQLException : java.lang.Exception, java.lang.Iterable
    {
        /// <summary>
        /// Eight constructor overloads map to Java signatures that take message, SQLState, vendor
        /// code and cause.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;
        private static readonly JConstructor ctor5;
        private static readonly JConstructor ctor6;
        private static readonly JConstructor ctor7;
        private static readonly JMethod iterator_mid0;
        private static readonly JMethod setNextException_mid1;
        private static readonly JMethod getErrorCode_mid2;
        private static readonly JMethod getNextException_mid3;
        private static readonly JMethod getSQLState_mid4;

#pragma warning disable 612

        static SQLException()
        {
            clazz = JClass.ForName("java/sql/SQLException");
            // Descriptors are resolved in this order; the int in ctor3 and ctor4 is the vendor
            // error code.
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            // The arguments are reason, SQLState, vendor code and cause, in that order.
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("()V");
            iterator_mid0 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            setNextException_mid1 = clazz.GetMethod("setNextException", "(Ljava/sql/SQLException;)V");
            getErrorCode_mid2 = clazz.GetMethod("getErrorCode", "()I");
            getNextException_mid3 = clazz.GetMethod("getNextException", "()Ljava/sql/SQLException;");
            getSQLState_mid4 = clazz.GetMethod("getSQLState", "()Ljava/lang/String;");
        }

#pragma warning restore 612

        /// <summary>
        /// Builds the exception from the cause alone.
        /// </summary>
        [JavaTypeInfo("(Ljava/lang/Throwable;)V")]
        public SQLException(java.lang.Throwable arg0) : base(ctor0, arg0) {}

        [JavaTypeInfo("(Ljava/lang/String;Ljava/lang/Throwable;)V")]
        public SQLException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1) {}

        [JavaTypeInfo("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V")]
        public SQLException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : base(ctor2, arg0, arg1, arg2) {}

        /// <summary>
        /// Supplies every field; the vendor code has meaning only for the specific database driver.
        /// </summary>
        [JavaTypeInfo("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V")]
        public SQLException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : base(ctor3, arg0, arg1, arg2, arg3) {}

        [JavaTypeInfo("(Ljava/lang/String;Ljava/lang/String;I)V")]
        public SQLException(java.lang.String arg0, java.lang.String arg1, int arg2) : base(ctor4, arg0, arg1, arg2) {}

        [JavaTypeInfo("(Ljava/lang/String;Ljava/lang/String;)V")]
        public SQLException(java.lang.String arg0, java.lang.String arg1) : base(ctor5, arg0, arg1) {}

        [JavaTypeInfo("(Ljava/lang/String;)V")]
        public SQLException(java.lang.String arg0) : base(ctor6, arg0) {}

        /// <summary>
        /// Creates the exception with no message, state or cause set.
        /// </summary>
        [JavaTypeInfo("()V")]
        public SQLException() : base(ctor7) {}

        protected SQLException(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public SQLException(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }

        ///<summary>Retrieves an iterator over the chained SQLExceptions.</summary>
        [JavaTypeInfo("()Ljava/util/Iterator;")]
        public virtual java.util.Iterator iterator()
        {
            JObject _ret = iterator_mid0.CallObject(this);
            // The iterator walks the chained exceptions and their causes, wrapped because Iterator
            // is an interface.
            return (java.util.Iterator) new java.util.IteratorJNIImpl(_ret);
        }

        ///<summary>Adds an SQLException object to the end of the chain.</summary>
        [JavaTypeInfo("(Ljava/sql/SQLException;)V")]
        public virtual void setNextException(SQLException arg0)
        {
            // Appends to the end of the chain instead of replacing the next link.
            setNextException_mid1.CallVoid(this, arg0);
        }

        ///<summary>Retrieves the vendor-specific exception code for this SQLException object.</summary>
        [JavaTypeInfo("()I")]
        public virtual int getErrorCode()
        {
            // The code is vendor-specific, so the same number can mean different things on
            // different databases.
            return getErrorCode_mid2.CallInt(this);
        }

        ///<summary>Retrieves the exception chained to this SQLException object by setNextException(SQLException ex).</summary>
        [JavaTypeInfo("()Ljava/sql/SQLException;")]
        public virtual SQLException getNextException()
        {
            JObject _ret = getNextException_mid3.CallObject(this);
            // Null marks the end of the chain, so callers can test the result against null to
            // find the end.
            if (_ret == null) return null;
            return new SQLException(_ret);
        }

        ///<summary>Retrieves the SQLState for this SQLException object.</summary>
        [JavaTypeInfo("()Ljava/lang/String;")]
        public virtual java.lang.String getSQLState()
        {
            JObject _ret = getSQLState_mid4.CallObject(this);
            // The SQLState follows either XOPEN or SQL 99 conventions, depending on the driver.
            return new global::java.lang.String(_ret);
        }
    }
}
