namespace JobManager.DB
{
}
