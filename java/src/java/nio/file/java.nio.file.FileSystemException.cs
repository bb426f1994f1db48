/*
 * Wraps java.nio.file.FileSystemException as a java.io.IOException subclass, with one-String and
 * three-String constructors and four String getters, one of which overrides getMessage. Each
 * getter calls its ID with this as receiver and wraps the result in java.lang.String.
 * NoSuchFileException reuses all of this through the protected constructor.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.nio.file
{
    public class FileSystemException : java.io.IOException
    {
        private static readonly JClass clazz;

        static FileSystemException()
        {
            clazz = JClass.ForName("java/nio/file/FileSystemException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            getFile_mid0 = clazz.GetMethod("getFile", "()Ljava/lang/String;");
            getReason_mid1 = clazz.GetMethod("getReason", "()Ljava/lang/String;");
            getOtherFile_mid2 = clazz.GetMethod("getOtherFile", "()Ljava/lang/String;");
            getMessage_mid3 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }

        public FileSystemException(java.lang.String arg0)
            : base(ctor0, arg0)
        {
        }

        private static readonly JConstructor ctor0;

        /// <summary>
        /// Arguments keep their order; in the Java API they are the file, the other file and the
        /// reason.
        /// </summary>
        public FileSystemException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
            : base(ctor1, arg0, arg1, arg2)
        {
        }

        private static readonly JConstructor ctor1;

        protected FileSystemException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public FileSystemException(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }

        public virtual java.lang.String getFile()
        {
            var _ret = new java.lang.String(getFile_mid0.CallObject(this));
            return _ret;
        }

        private static readonly JMethod getFile_mid0;

        public virtual java.lang.String getReason()
        {
            var _ret = new java.lang.String(getReason_mid1.CallObject(this));
            return _ret;
        }

        private static readonly JMethod getReason_mid1;

        public virtual java.lang.String getOtherFile()
        {
            var _ret = new java.lang.String(getOtherFile_mid2.CallObject(this));
            return _ret;
        }

        private static readonly JMethod getOtherFile_mid2;

        /// <summary>
        /// Overrides the base getMessage with an ID resolved on FileSystemException. A
        /// FileSystemException viewed as an IOException still calls this ID.
        /// </summary>
        public override java.lang.String getMessage()
        {
            var _ret = new java.lang.String(getMessage_mid3.CallObject(this));
            return _ret;
        }

        private static readonly JMethod getMessage_mid3;
    }
}
