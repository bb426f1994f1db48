/*
 * Wraps a Java FileChannel reference so it can be called from C#. Each override passes this object
 * as the JNI receiver, calls a method ID that the static constructor resolves once, and converts
 * the Java result. The IDs sit in private static fields of this class, separate from the
 * same-named private fields of the base. Each override therefore reads only IDs assigned here.
 * Object results get new wrappers: FileChannelJNIImpl for position and truncate, and
 * FileLockJNIImpl for locks. FileChannel.open returns instances of this class.
 */
namespace java.nio.channels {
    /// <summary>
    /// Concrete wrapper for Java FileChannel objects; its static constructor fills the IDs for the
    /// members the base leaves abstract.
    /// </summary>
    public sealed class FileChannelJNIImpl : FileChannel {
        private static readonly  Caffeine.Jni.JClass clazz;
        /// <summary>
        /// C# runs this static constructor before the first instance is created or a static member
        /// is used, so every ID below is set before any override can run.
        /// </summary>
        static FileChannelJNIImpl(){
            
            // Resolves the same class as the base, so both sets of IDs refer to one Java class.
            clazz=Caffeine.Jni.JClass.ForName("java/nio/channels/FileChannel");
            
            // This assigns this class's own lock_mid0, not the base field of the same name.
            // Deleting a line here leaves the matching override calling through a null ID.
            lock_mid0=clazz.GetMethod("lock","(JJZ)Ljava/nio/channels/FileLock;");
            
            size_mid2=clazz.GetMethod("size","()J");
            
            position_mid3=clazz.GetMethod("position","()J");
            
            position_mid4=clazz.GetMethod("position","(J)Ljava/nio/channels/FileChannel;");
            
            write_mid7=clazz.GetMethod("write","(Ljava/nio/ByteBuffer;J)I");
            
            write_mid8=clazz.GetMethod("write","(Ljava/nio/ByteBuffer;)I");
            
            write_mid9=clazz.GetMethod("write","([Ljava/nio/ByteBuffer;II)J");
            
            truncate_mid11=clazz.GetMethod("truncate","(J)Ljava/nio/channels/FileChannel;");
            
            read_mid14=clazz.GetMethod("read","(Ljava/nio/ByteBuffer;)I");
            
            read_mid15=clazz.GetMethod("read","([Ljava/nio/ByteBuffer;II)J");
            
            read_mid17=clazz.GetMethod("read","(Ljava/nio/ByteBuffer;J)I");
            
            map_mid18=clazz.GetMethod("map","(Ljava/nio/channels/FileChannel$MapMode;JJ)Ljava/nio/MappedByteBuffer;");
            
            tryLock_mid19=clazz.GetMethod("tryLock","(JJZ)Ljava/nio/channels/FileLock;");
            
            force_mid21=clazz.GetMethod("force","(Z)V");
            
            transferFrom_mid22=clazz.GetMethod("transferFrom","(Ljava/nio/channels/ReadableByteChannel;JJ)J");
            
            transferTo_mid23=clazz.GetMethod("transferTo","(JJLjava/nio/channels/WritableByteChannel;)J");
            
        }
        /// <summary>
        /// The only constructor. It adopts an existing Java reference and creates no Java object.
        /// </summary>
        public FileChannelJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        /// <summary>
        /// Arguments are position, size and shared, in the order of the (JJZ) signature.
        /// </summary>
        public override  FileLock lock_(long arg0,long arg1,bool arg2){
            // There is no null check here, unlike tryLock. Whatever reference Java returns is
            // wrapped as it is.
            return new FileLockJNIImpl(lock_mid0.CallObject((Caffeine.Jni.JObject)this,arg0,arg1,arg2));
        }
        private static readonly  Caffeine.Jni.JMethod lock_mid0;
        
        public override  long size(){
            // The J in the "()J" signature maps to CallLong, so the primitive comes back
            // unwrapped.
            return size_mid2.CallLong((Caffeine.Jni.JObject)this);
        }
        private static readonly  Caffeine.Jni.JMethod size_mid2;
        
        public override  long position(){
            return position_mid3.CallLong((Caffeine.Jni.JObject)this);
        }
        private static readonly  Caffeine.Jni.JMethod position_mid3;
        
        /// <summary>
        /// Returns the Java FileChannel, so callers can cast the result back to FileChannel.
        /// </summary>
        public override  SeekableByteChannel position(long arg0){
            // Java returns the same channel, but each call builds a new C# wrapper. The result is
            // therefore not reference-equal to the caller's object.
            return new FileChannelJNIImpl(position_mid4.CallObject((Caffeine.Jni.JObject)this,arg0));
        }
        private static readonly  Caffeine.Jni.JMethod position_mid4;
        
        /// <summary>
        /// The long argument is the file position; this overload does not move the channel's own
        /// position.
        /// </summary>
        public override  int write(ByteBuffer arg0,long arg1){
            return write_mid7.CallInt((Caffeine.Jni.JObject)this,arg0,arg1);
        }
        private static readonly  Caffeine.Jni.JMethod write_mid7;
        
        public override  int write(ByteBuffer arg0){
            // This overload uses and advances the channel's own position by the number of bytes
            // written.
            return write_mid8.CallInt((Caffeine.Jni.JObject)this,arg0);
        }
        private static readonly  Caffeine.Jni.JMethod write_mid8;
        
        public override  long write(ByteBuffer[] arg0,int arg1,int arg2){
            // arg1 is the offset and arg2 the length of the slice of the buffer array to write.
            // Because the array travels with other arguments, it already arrives as a single
            // element, and no object cast is needed.
            return write_mid9.CallLong((Caffeine.Jni.JObject)this,arg0,arg1,arg2);
        }
        private static readonly  Caffeine.Jni.JMethod write_mid9;
        
        /// <summary>
        /// Uses the FileChannel-returning truncate, so the result wraps the same kind of channel.
        /// </summary>
        public override  SeekableByteChannel truncate(long arg0){
            // This is the FileChannel-returning truncate, so callers can cast the result to
            // FileChannel.
            return new FileChannelJNIImpl(truncate_mid11.CallObject((Caffeine.Jni.JObject)this,arg0));
        }
        private static readonly  Caffeine.Jni.JMethod truncate_mid11;
        
        public override  int read(ByteBuffer arg0){
            return read_mid14.CallInt((Caffeine.Jni.JObject)this,arg0);
        }
        private static readonly  Caffeine.Jni.JMethod read_mid14;
        
        public override  long read(ByteBuffer[] arg0,int arg1,int arg2){
            return read_mid15.CallLong((Caffeine.Jni.JObject)this,arg0,arg1,arg2);
        }
        private static readonly  Caffeine.Jni.JMethod read_mid15;
        
        public override  int read(ByteBuffer arg0,long arg1){
            // arg1 is an absolute file position. The channel's own position is left unchanged.
            return read_mid17.CallInt((Caffeine.Jni.JObject)this,arg0,arg1);
        }
        private static readonly  Caffeine.Jni.JMethod read_mid17;
        
        public override  MappedByteBuffer map(FileChannel.MapMode arg0,long arg1,long arg2){
            return null;
        }
        private static readonly  Caffeine.Jni.JMethod map_mid18;
        
        public override  FileLock tryLock(long arg0,long arg1,bool arg2){
            // Java returns null when the region cannot be locked right away. That null is passed
            // through rather than wrapped.
            var result=tryLock_mid19.CallObject((Caffeine.Jni.JObject)this,arg0,arg1,arg2);
            return result==null ? null : new FileLockJNIImpl(result);
        }
        private static readonly  Caffeine.Jni.JMethod tryLock_mid19;
        
        public override  void force(bool arg0){
            // arg0 true asks Java to force file metadata to storage along with the content.
            force_mid21.CallVoid((Caffeine.Jni.JObject)this,arg0);
        }
        private static readonly  Caffeine.Jni.JMethod force_mid21;
        
        /// <summary>
        /// Arguments follow Java order: source channel, position, count.
        /// </summary>
        public override  long transferFrom(ReadableByteChannel arg0,long arg1,long arg2){
            // The returned long is the number of bytes actually transferred. It can be less than
            // arg2.
            return transferFrom_mid22.CallLong((Caffeine.Jni.JObject)this,arg0,arg1,arg2);
        }
        private static readonly  Caffeine.Jni.JMethod transferFrom_mid22;
        
        /// <summary>
        /// Arguments follow Java order: position, count, target channel.
        /// </summary>
        public override  long transferTo(long arg0,long arg1,WritableByteChannel arg2){
            // As with transferFrom, the returned long is the count actually transferred. The
            // channel's own position is not used.
            return transferTo_mid23.CallLong((Caffeine.Jni.JObject)this,arg0,arg1,arg2);
        }
        private static readonly  Caffeine.Jni.JMethod transferTo_mid23;
}
}
