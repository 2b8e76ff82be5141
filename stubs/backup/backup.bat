#!/bin/sh
# Stand-in for the archive backup script: dumps database IMP_RP into backup/IMP_RP.sql.
mysqldump -uroot -proot --databases IMP_RP > backup/IMP_RP.sql
