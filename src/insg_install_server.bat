@echo off
rem Installs or updates the dedicated server (Steam app 237410) into ins-ds beside InsgAdmin, with steamcmd.
steamcmd +force_install_dir "%~dp0ins-ds" +login anonymous +app_update 237410 validate +quit
