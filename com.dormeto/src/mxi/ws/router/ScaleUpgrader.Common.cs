/*
 * Binds C# types to Java classes through JNI, so managed code can create, call and catch objects
 * that live in a Java virtual machine. Each wrapper class resolves its Java class by its
 * slash-separated name in a static constructor. It caches constructor and method handles there,
 * looked up by JNI type descriptor, and its instance members forward their arguments through those
 * handles to the Java object. The interfaces mirror Java interfaces, and each JNIImpl class takes
 * an existing Java reference so it can be used through an interface or base type. All handle
 * lookups for a type run once, before that type is first used.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.util;

namespace com.dormeto.mxi.ws.router
{
    /// <summary>
    /// Each public constructor invokes one Java constructor through a cached handle. The JObject
    /// overload passes an existing reference to the base instead of a constructor handle.
    /// </summary>
    public class Payload : ValueMap
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JMethod getCachedSerialisedForm_mid0;
        private static readonly JMethod setCachedSerialisedForm_mid1;
        private static readonly JMethod equals_mid2;
        /// <summary>
        /// C# overload resolution picks the handle whose descriptor fits the arguments: new
        /// Payload(16) matches ctor1 with descriptor (I)V, so the int goes to the Java constructor
        /// that takes an int.
        /// </summary>
        public Payload(Map arg0) : base(ctor0, arg0) { }
        public Payload(int arg0) : base(ctor1, arg0) { }
        public Payload() : base(ctor2) { }
        /// <summary>
        /// Lets a derived wrapper pass its own constructor handle and arguments through this chain.
        /// </summary>
        protected Payload(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public Payload(JObject other) : base(other) { }
        /// <summary>
        /// Declared with new to hide the base type's static property, so Payload.JClass returns
        /// this class's handle rather than the one ValueMap reports.
        /// </summary>
        public static new JClass JClass
        {
            get { return clazz; }
        }
        public virtual byte[] getCachedSerialisedForm(java.lang.String arg0)
        {
            // The Java method returns an object reference; wrapping it in JByteArray and reading
            // Elements turns it into a managed byte array.
            JObject result = getCachedSerialisedForm_mid0.CallObject((JObject)this, new object[] { arg0 });
            return (byte[])((JArray)new JByteArray(result)).Elements;
        }
        public virtual byte[] setCachedSerialisedForm(java.lang.String arg0, byte[] arg1)
        {
            // The descriptor (Ljava/lang/String;[B)[B means the Java method takes a String and a
            // byte array and returns a byte array, which is converted the same way as in
            // getCachedSerialisedForm.
            return (byte[])((JArray)new JByteArray(setCachedSerialisedForm_mid1.CallObject((JObject)this, new object[] { arg0, arg1 }))).Elements;
        }
        public override bool equals(java.lang.Object arg0)
        {
            // Equality is decided by the Java equals method through the cached handle, not by
            // comparing C# references.
            return equals_mid2.CallBoolean((JObject)this, new object[] { arg0 });
        }
        static Payload()
        {
            // clazz is resolved first because every constructor and method lookup below is made on
            // it. The readonly fields can only be assigned here, in the static constructor.
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/Payload");
            ctor0 = clazz.GetConstructor("(Ljava/util/Map;)V");
            ctor1 = clazz.GetConstructor("(I)V");
            ctor2 = clazz.GetConstructor("()V");
            getCachedSerialisedForm_mid0 = clazz.GetMethod("getCachedSerialisedForm", "(Ljava/lang/String;)[B");
            setCachedSerialisedForm_mid1 = clazz.GetMethod("setCachedSerialisedForm", "(Ljava/lang/String;[B)[B");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        }
    }
}
namespace com.dormeto.mxi.ws.router
{
    /// <summary>
    /// Exposes a record's metadata and payload as two separate get and set pairs.
    /// </summary>
    public interface IRecord
    {
        Metadata getMetadata();
        Payload getPayload();
        void setMetadata(Metadata arg0);
        void setPayload(Payload arg0);
    }
}
namespace com.dormeto.mxi.ws.router
{
    /// <summary>
    /// The only constructor takes a JObject, so this class cannot create a Java object. It can only
    /// wrap a reference passed to it.
    /// </summary>
    public sealed class BatchJNIImpl : Batch
    {
        private static readonly JClass clazz;
        public BatchJNIImpl(JObject other) : base(other) { }
        static BatchJNIImpl()
        {
            // Resolves the Java type com/dormeto/mxi/ws/router/Batch, not a class named after
            // this wrapper.
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/Batch");
        }
    }
}
namespace mxi.bridge.memory.exceptions
{
    /// <summary>
    /// The two public constructors map to the Java no-argument and String constructors, resolved by
    /// descriptor in the static constructor.
    /// </summary>
    public class ScaleLicenceCountExceededException : MXiServerException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        public ScaleLicenceCountExceededException() : base(ctor0) { }
        public ScaleLicenceCountExceededException(java.lang.String arg0) : base(ctor1, arg0) { }
        protected ScaleLicenceCountExceededException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public ScaleLicenceCountExceededException(JObject other) : base(other) { }
        public static new JClass JClass
        {
            get { return clazz; }
        }
        static ScaleLicenceCountExceededException()
        {
            clazz = JClass.ForName("mxi/bridge/memory/exceptions/ScaleLicenceCountExceededException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
    }
}
namespace mxi.bridge.memory.exceptions
{
    /// <summary>
    /// Built like ScaleLicenceCountExceededException: it is bound to its own Java class, and its
    /// handles cover the no-argument and String constructors.
    /// </summary>
    public class ScaleDuplicateMasterIdException : MXiServerException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        public ScaleDuplicateMasterIdException() : base(ctor0) { }
        public ScaleDuplicateMasterIdException(java.lang.String arg0) : base(ctor1, arg0) { }
        protected ScaleDuplicateMasterIdException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public ScaleDuplicateMasterIdException(JObject other) : base(other) { }
        public static new JClass JClass
        {
            get { return clazz; }
        }
        static ScaleDuplicateMasterIdException()
        {
            clazz = JClass.ForName("mxi/bridge/memory/exceptions/ScaleDuplicateMasterIdException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
    }
}
namespace com.dormeto.mxi.constants
{
    public interface ConvertableEnum
    {
        /// <summary>
        /// Returns sbyte because a Java byte is a signed 8-bit value from -128 to 127.
        /// </summary>
        sbyte byteValue();
        ConvertableEnum parseByte(byte arg0);
    }
}
namespace com.dormeto.mxi.constants
{
    public class RouterBatchErrorCode : java.lang.Object
    {
        private static readonly JClass clazz;
        /// <summary>
        /// These codes are set as C# literals in the static constructor rather than read from the
        /// Java class's fields, so the values used on the C# side come only from these assignments.
        /// </summary>
        public static readonly int NO_ERROR;
        public static readonly int STORE_NOT_FOUND;
        public static readonly int SCALE_NOT_FOUND;
        public static readonly int INVALID_ROUTING_DATA_FOUND;
        private static readonly JConstructor ctor0;
        static RouterBatchErrorCode()
        {
            NO_ERROR = 0;
            STORE_NOT_FOUND = 10026;
            SCALE_NOT_FOUND = 10027;
            INVALID_ROUTING_DATA_FOUND = 10034;
            clazz = JClass.ForName("com/dormeto/mxi/constants/RouterBatchErrorCode");
            ctor0 = clazz.GetConstructor("()V");
        }
        public RouterBatchErrorCode() : base(ctor0) { }
        protected RouterBatchErrorCode(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public RouterBatchErrorCode(JObject other) : base(other) { }
        public static new JClass JClass
        {
            get { return clazz; }
        }
    }
}
namespace com.dormeto.scaledriver
{
    /// <summary>
    /// Extends both Closeable and AutoCloseable and declares close again. sendAndReceive has one
    /// overload without a CommandState and one with it, while send and receive each take the state
    /// directly.
    /// </summary>
    public interface IScaleDriver : Closeable, AutoCloseable
    {
        void open();
        bool isOpen();
        com.dormeto.mxi.ws.router.ResponseBatch sendAndReceive(com.dormeto.mxi.ws.router.Instruction arg0);
        com.dormeto.mxi.ws.router.ResponseBatch sendAndReceive(com.dormeto.mxi.ws.router.Instruction arg0, CommandState arg1);
        java.lang.String getScaleVersion();
        bool checkResponseOk(com.dormeto.mxi.ws.router.Batch arg0);
        void send(com.dormeto.mxi.ws.router.Instruction arg0, CommandState arg1);
        com.dormeto.mxi.ws.router.ResponseBatch receive(CommandState arg0);
        java.lang.String getScaleType();
        void close();
    }
}
namespace com.dormeto.data
{
    public interface IAction
    {
        void afterResponse();
        void beforeSend();
    }
}
namespace com.dormeto.data
{
    public interface IValidator
    {
        /// <summary>
        /// Both methods return a bool and take an extra bool flag. validateResponse also receives
        /// the ResponseBatch alongside the Instruction.
        /// </summary>
        bool validateResponse(com.dormeto.mxi.ws.router.Instruction arg0, com.dormeto.mxi.ws.router.ResponseBatch arg1, bool arg2);
        bool validate(com.dormeto.mxi.ws.router.Instruction arg0, bool arg1);
    }
}
namespace com.dormeto.driface
{
    public interface IValidatorCreator
    {
        com.dormeto.data.IValidator getValidator();
    }
}
namespace com.dormeto.scaleupgrader
{
    /// <summary>
    /// Takes an existing Java reference so it can be used through the C# ITaskCompleteNotification
    /// interface. taskComplete forwards its TaskHandle to the Java method through the cached
    /// handle.
    /// </summary>
    public sealed class ITaskCompleteNotificationJNIImpl : java.lang.Object, ITaskCompleteNotification
    {
        private static readonly JClass clazz;
        private static readonly JMethod taskComplete_mid0;
        public void taskComplete(TaskHandle arg0)
        {
            taskComplete_mid0.CallVoid((JObject)this, new object[] { arg0 });
        }
        public ITaskCompleteNotificationJNIImpl(JObject other) : base(other) { }
        public static new JClass JClass
        {
            get { return clazz; }
        }
        static ITaskCompleteNotificationJNIImpl()
        {
            // The Java interface sits in the tasks subpackage, while the C# interface it backs is
            // declared in com.dormeto.scaleupgrader.
            clazz = JClass.ForName("com/dormeto/scaleupgrader/tasks/ITaskCompleteNotification");
            taskComplete_mid0 = clazz.GetMethod("taskComplete", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)V");
        }
    }
}
namespace com.dormeto.scaleupgrader
{
    public interface ITaskCompleteNotification
    {
        void taskComplete(TaskHandle arg0);
    }
}
namespace com.dormeto.scaleupgrader.exceptions
{
    /// <summary>
    /// Derives from the IOException wrapper. The three public constructors select ctor0, ctor1 or
    /// ctor2 by argument list: new ConnectionFailedException(msg, cause) uses the (String,
    /// Throwable) descriptor.
    /// </summary>
    public class ConnectionFailedException : IOException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        public ConnectionFailedException(java.lang.String arg0) : base(ctor0, arg0) { }
        public ConnectionFailedException(java.lang.String arg0, Throwable arg1) : base(ctor1, arg0, arg1) { }
        public ConnectionFailedException(Throwable arg0) : base(ctor2, arg0) { }
        protected ConnectionFailedException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public ConnectionFailedException(JObject other) : base(other) { }
        public static new JClass JClass
        {
            get { return clazz;}
        }
        static ConnectionFailedException()
        {
            clazz = JClass.ForName("com/dormeto/scaleupgrader/exceptions/ConnectionFailedException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
        }
    }
}
