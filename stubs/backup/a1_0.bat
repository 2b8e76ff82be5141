#!/bin/sh
# Stand-in for Creazione Archivi V.1.0: creates the archives from the schema file.
mysql -uroot -proot < backup/archivi.sql
