; Stand-in: errclass.ctl of the mx-api stand-in (stubs/MXAPI), which reads nothing from it.
