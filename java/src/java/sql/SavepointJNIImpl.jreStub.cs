/*
 * Resolves the two Savepoint interface methods once and forwards each call to the wrapped Java
 * object. The id comes back as an int and the name as a java.lang.String wrapper.
 */
using Caffeine.Jni;

namespace java.sql
{
    public sealed partial class SavepointJNIImpl
    {
        private static readonly JMethod getSavepointId_mid0, getSavepointName_mid1;

        static SavepointJNIImpl()
        {
            // The interface is looked up rather than a concrete class, so the handles fit any
            // implementing object.
            clazz = JClass.ForName("java/sql/Savepoint");
            getSavepointId_mid0 = clazz.GetMethod("getSavepointId", "()I");
            getSavepointName_mid1 = clazz.GetMethod("getSavepointName", "()Ljava/lang/String;");
        }

        public int getSavepointId()
        {
            // CallInt returns the Java int directly, so no wrapper object is needed.
            var res = getSavepointId_mid0.CallInt(this);
            return res;
        }

        public java.lang.String getSavepointName()
        {
            var res = new java.lang.String(getSavepointName_mid1.CallObject(this));
            return res;
        }
    }
}
