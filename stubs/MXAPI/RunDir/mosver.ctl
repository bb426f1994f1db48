; Stand-in: mosver.ctl of the mx-api stand-in (stubs/MXAPI), which reads nothing from it.
