#!/bin/sh
# Stand-in for the archive restore script: loads backup/IMP_RP.sql back.
mysql -uroot -proot < backup/IMP_RP.sql
