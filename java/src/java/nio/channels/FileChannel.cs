/*
 * Mirrors Java's abstract FileChannel for C# callers over JNI. The static constructor resolves the
 * class and one method ID per Java overload, keyed by name plus descriptor. Concrete methods here
 * invoke those IDs on the wrapped Java object, while abstract ones leave the body to subclasses.
 * Channels and locks returned by Java are wrapped in JNIImpl classes, and the static open
 * factories return a FileChannelJNIImpl around the new Java channel. The nested MapMode wraps the
 * Java mode objects that map takes.
 */
namespace java.nio.channels {
    public abstract class FileChannel : java.nio.channels.spi.AbstractInterruptibleChannel, SeekableByteChannel,ByteChannel,GatheringByteChannel,WritableByteChannel,ScatteringByteChannel,ReadableByteChannel,Channel, java.io.Closeable, java.lang.AutoCloseable {
        private static readonly  Caffeine.Jni.JClass clazz;
        static FileChannel(){
            
            clazz=Caffeine.Jni.JClass.ForName("java/nio/channels/FileChannel");
            
            // In JNI descriptors J is long and Z is boolean, so (JJZ) takes two longs and a
            // boolean and returns a FileLock.
            lock_mid0=clazz.GetMethod("lock","(JJZ)Ljava/nio/channels/FileLock;");
            
            lock_mid1=clazz.GetMethod("lock","()Ljava/nio/channels/FileLock;");
            
            size_mid2=clazz.GetMethod("size","()J");
            
            position_mid3=clazz.GetMethod("position","()J");
            
            // JNI method lookup matches the full descriptor, including the return type. Because of
            // this, position(J) returning FileChannel and position(J) returning
            // SeekableByteChannel resolve as two separate IDs, and the two truncate lookups below
            // work the same way.
            position_mid4=clazz.GetMethod("position","(J)Ljava/nio/channels/FileChannel;");
            
            position_mid5=clazz.GetMethod("position","(J)Ljava/nio/channels/SeekableByteChannel;");
            
            write_mid6=clazz.GetMethod("write","([Ljava/nio/ByteBuffer;)J");
            
            write_mid7=clazz.GetMethod("write","(Ljava/nio/ByteBuffer;J)I");
            
            write_mid8=clazz.GetMethod("write","(Ljava/nio/ByteBuffer;)I");
            
            write_mid9=clazz.GetMethod("write","([Ljava/nio/ByteBuffer;II)J");
            
            truncate_mid10=clazz.GetMethod("truncate","(J)Ljava/nio/channels/SeekableByteChannel;");
            
            truncate_mid11=clazz.GetMethod("truncate","(J)Ljava/nio/channels/FileChannel;");
            
            // Static factories use GetStaticMethod. The FileAttribute and OpenOption parameters
            // are varargs in Java, and JNI sees them as plain arrays.
            open_mid12=clazz.GetStaticMethod("open","(Ljava/nio/file/Path;Ljava/util/Set;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/channels/FileChannel;");
            
            open_mid13=clazz.GetStaticMethod("open","(Ljava/nio/file/Path;[Ljava/nio/file/OpenOption;)Ljava/nio/channels/FileChannel;");
            
            read_mid14=clazz.GetMethod("read","(Ljava/nio/ByteBuffer;)I");
            
            read_mid15=clazz.GetMethod("read","([Ljava/nio/ByteBuffer;II)J");
            
            read_mid16=clazz.GetMethod("read","([Ljava/nio/ByteBuffer;)J");
            
            read_mid17=clazz.GetMethod("read","(Ljava/nio/ByteBuffer;J)I");
            
            // FileChannel$MapMode is the JNI name for the nested MapMode class, with $ separating
            // the outer and inner class names.
            map_mid18=clazz.GetMethod("map","(Ljava/nio/channels/FileChannel$MapMode;JJ)Ljava/nio/MappedByteBuffer;");
            
            tryLock_mid19=clazz.GetMethod("tryLock","(JJZ)Ljava/nio/channels/FileLock;");
            
            tryLock_mid20=clazz.GetMethod("tryLock","()Ljava/nio/channels/FileLock;");
            
            force_mid21=clazz.GetMethod("force","(Z)V");
            
            transferFrom_mid22=clazz.GetMethod("transferFrom","(Ljava/nio/channels/ReadableByteChannel;JJ)J");
            
            transferTo_mid23=clazz.GetMethod("transferTo","(JJLjava/nio/channels/WritableByteChannel;)J");
            
        }
        protected FileChannel(Caffeine.Jni.JConstructor ctr,params object[] args) : base(ctr,args) {}
        public FileChannel(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        /// <summary>
        /// MapMode has its own clazz field and static constructor, which hide the outer ones inside
        /// it, so it resolves the nested Java class independently of FileChannel.
        /// </summary>
        public class MapMode : java.lang.Object {
            private static readonly  Caffeine.Jni.JClass clazz;
            static MapMode(){
                
                clazz=Caffeine.Jni.JClass.ForName("java/nio/channels/FileChannel$MapMode");
                
                toString_mid0=clazz.GetMethod("toString","()Ljava/lang/String;");
                
            }
            protected MapMode(Caffeine.Jni.JConstructor ctr,params object[] args) : base(ctr,args) {}
            public MapMode(Caffeine.Jni.JObject other) : base(other) {}
            public static Caffeine.Jni.JClass JClass { get { return clazz; } }
            private static readonly  Caffeine.Jni.JMethod toString_mid0;
            
            public override  java.lang.String toString(){
                return new java.lang.String(toString_mid0.CallObject((Caffeine.Jni.JObject)this));
            }
        }
        private static readonly  Caffeine.Jni.JMethod lock_mid0;
        
        /// <summary>
        /// Named lock_ because lock is a C# keyword. This abstract overload takes two longs and a
        /// bool, matching the (JJZ) descriptor.
        /// </summary>
        public abstract FileLock lock_(long arg0,long arg1,bool arg2);
        private static readonly  Caffeine.Jni.JMethod lock_mid1;
        
        public FileLock lock_(){
            // Calls the no-argument Java lock on this object and wraps the returned lock reference
            // in a FileLockJNIImpl.
            return new FileLockJNIImpl(lock_mid1.CallObject((Caffeine.Jni.JObject)this));
        }
        private static readonly  Caffeine.Jni.JMethod size_mid2;
        
        public abstract long size();
        private static readonly  Caffeine.Jni.JMethod position_mid3;
        
        public abstract long position();
        private static readonly  Caffeine.Jni.JMethod position_mid4;
        private static readonly  Caffeine.Jni.JMethod position_mid5;
        
        /// <summary>
        /// Declared virtual, so subclasses may replace it. The base version calls the Java overload
        /// whose descriptor returns SeekableByteChannel and wraps the result in a
        /// SeekableByteChannelJNIImpl.
        /// </summary>
        public virtual  SeekableByteChannel position(long arg0){
            return new SeekableByteChannelJNIImpl(position_mid5.CallObject((Caffeine.Jni.JObject)this,arg0));
        }
        private static readonly  Caffeine.Jni.JMethod write_mid6;
        
        public long write(ByteBuffer[] arg0){
            // The (object) cast keeps the ByteBuffer[] as one argument. Without it, C# array
            // covariance could let the array stand in for the whole argument list of a params
            // object[] parameter, spreading the buffers out as separate arguments.
            return write_mid6.CallLong((Caffeine.Jni.JObject)this,(object)arg0);
        }
        private static readonly  Caffeine.Jni.JMethod write_mid7;
        
        public abstract int write(ByteBuffer arg0,long arg1);
        private static readonly  Caffeine.Jni.JMethod write_mid8;
        
        public abstract int write(ByteBuffer arg0);
        private static readonly  Caffeine.Jni.JMethod write_mid9;
        
        public abstract long write(ByteBuffer[] arg0,int arg1,int arg2);
        private static readonly  Caffeine.Jni.JMethod truncate_mid10;
        private static readonly  Caffeine.Jni.JMethod truncate_mid11;
        
        /// <summary>
        /// Like position(long), this base version uses the SeekableByteChannel-returning descriptor
        /// and wraps the reference in a SeekableByteChannelJNIImpl.
        /// </summary>
        public virtual  SeekableByteChannel truncate(long arg0){
            return new SeekableByteChannelJNIImpl(truncate_mid10.CallObject((Caffeine.Jni.JObject)this,arg0));
        }
        private static readonly  Caffeine.Jni.JMethod open_mid12;
        
        public static FileChannel open(java.nio.file.Path arg0,java.util.Set arg1,java.nio.file.attribute.FileAttribute[] arg2){
            // A null receiver is passed since open is static. The new Java channel is wrapped in
            // FileChannelJNIImpl, which lets a concrete object stand behind this abstract return
            // type.
            return new FileChannelJNIImpl(open_mid12.CallObject((Caffeine.Jni.JObject)null,arg0,arg1,arg2));
        }
        private static readonly  Caffeine.Jni.JMethod open_mid13;
        
        public static FileChannel open(java.nio.file.Path arg0,java.nio.file.OpenOption[] arg1){
            return new FileChannelJNIImpl(open_mid13.CallObject((Caffeine.Jni.JObject)null,arg0,arg1));
        }
        private static readonly  Caffeine.Jni.JMethod read_mid14;
        
        public abstract int read(ByteBuffer arg0);
        private static readonly  Caffeine.Jni.JMethod read_mid15;
        
        public abstract long read(ByteBuffer[] arg0,int arg1,int arg2);
        private static readonly  Caffeine.Jni.JMethod read_mid16;
        
        public  long read(ByteBuffer[] arg0){
            // This uses the same (object) cast as write(ByteBuffer[]), so the array reaches Java
            // as one argument. The long result is the byte count from Java's scattering read.
            return read_mid16.CallLong((Caffeine.Jni.JObject)this,(object)arg0);
        }
        private static readonly  Caffeine.Jni.JMethod read_mid17;
        
        public abstract int read(ByteBuffer arg0,long arg1);
        private static readonly  Caffeine.Jni.JMethod map_mid18;
        
        public abstract MappedByteBuffer map(FileChannel.MapMode arg0,long arg1,long arg2);
        private static readonly  Caffeine.Jni.JMethod tryLock_mid19;
        
        public abstract FileLock tryLock(long arg0,long arg1,bool arg2);
        private static readonly  Caffeine.Jni.JMethod tryLock_mid20;
        
        /// <summary>
        /// Java's tryLock may return null when the lock is held elsewhere; null is then returned
        /// instead of a wrapper.
        /// </summary>
        public  FileLock tryLock(){
            var result = tryLock_mid20.CallObject((Caffeine.Jni.JObject)this);
            return result == null ? null : new FileLockJNIImpl(result);
        }
        private static readonly  Caffeine.Jni.JMethod force_mid21;
        
        public abstract void force(bool arg0);
        private static readonly  Caffeine.Jni.JMethod transferFrom_mid22;
        
        public abstract long transferFrom(ReadableByteChannel arg0,long arg1,long arg2);
        private static readonly  Caffeine.Jni.JMethod transferTo_mid23;
        
        public abstract long transferTo(long arg0,long arg1,WritableByteChannel arg2);
}
}
